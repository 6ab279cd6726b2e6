' Fills in keys and derived values on the pending rows of a works document's child tables, ready
' for saving. Each AsignarValores task first asks GetChanges whether the table has any pending
' change, then walks the rows in Added or ModifiedOriginal state and gives an autonumeric id to
' any row whose key column is empty. Some tables also run per-row tasks through
' ProcessServer.ExecuteTask: task rows get state, end-date and sequence rules, and invoicing rows
' get exchange rates and the cost centre of their work. Operator assignments push their planned
' hours into the document's operator table, and operator rows keep one project director per work.
' Option Compare Text makes the string comparisons with = and <> below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.CRM

Partial Public Class ProcesoObra

    <Task()> Public Shared Sub AsignarValoresObraVariosControl(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        ' GetChanges returns Nothing when the table has no pending change, so the loop is skipped.
        ' Deleted rows count as changes but are not picked up by the Select state filter, so a
        ' table holding only deletions gets no work here.
        Dim dtVarsCtrlMod As DataTable = doc.dtVariosControl.GetChanges
        If Not dtVarsCtrlMod Is Nothing AndAlso dtVarsCtrlMod.Rows.Count > 0 Then
            ' Added rows receive an id, and both added and modified rows go through
            ' GeneralObras.RedondeoImportesA on a DataRowPropertyAccessor wrapped around the row.
            For Each rowTar As DataRow In doc.dtVariosControl.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarIDLineaVariosControl, rowTar, services)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, New BE.DataRowPropertyAccessor(rowTar), services)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Only rows in Added state with an empty IDLineaVariosControl get a new autonumeric, so
    ''' modified rows keep their existing key.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIDLineaVariosControl(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDLineaVariosControl")) = 0 Then
                data("IDLineaVariosControl") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    <Task()> Public Shared Sub AsignarValoresObraMedicion(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dtMedGazMod As DataTable = doc.dtMedicion.GetChanges
        If Not dtMedGazMod Is Nothing AndAlso dtMedGazMod.Rows.Count > 0 Then
            For Each row As DataRow In doc.dtMedicion.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                If Length(row("IDLineaMedicion")) = 0 Then row("IDLineaMedicion") = AdminData.GetAutoNumeric
            Next
        End If
    End Sub

    <Task()> Public Shared Sub AsignarValoresObraCertificacion(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dtMedGazMod As DataTable = doc.dtCertificacion.GetChanges
        If Not dtMedGazMod Is Nothing AndAlso dtMedGazMod.Rows.Count > 0 Then
            For Each row As DataRow In doc.dtCertificacion.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                If Length(row("IDCertificacion")) = 0 Then row("IDCertificacion") = AdminData.GetAutoNumeric
            Next
        End If
    End Sub

    <Task()> Public Shared Sub AsignarValoresObraCertificacionTrabajo(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dtMedGazMod As DataTable = doc.dtCertificacionTrabajo.GetChanges
        If Not dtMedGazMod Is Nothing AndAlso dtMedGazMod.Rows.Count > 0 Then
            For Each row As DataRow In doc.dtCertificacionTrabajo.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                If Length(row("IDLineaCertificacionTrabajo")) = 0 Then row("IDLineaCertificacionTrabajo") = AdminData.GetAutoNumeric
            Next
        End If
    End Sub

    <Task()> Public Shared Sub AsignarValoresObraCertificacionMedicion(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        ' Of the tables handled here, only this one is checked for Nothing first, so a document
        ' without certification-measurement data is simply skipped.
        If Not doc.dtCertificacionMedicion Is Nothing Then
            Dim dtMedGazMod As DataTable = doc.dtCertificacionMedicion.GetChanges
            If Not dtMedGazMod Is Nothing AndAlso dtMedGazMod.Rows.Count > 0 Then
                For Each row As DataRow In doc.dtCertificacionMedicion.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                    If Length(row("IDLineaCertificacion")) = 0 Then row("IDLineaCertificacion") = AdminData.GetAutoNumeric
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each pending invoicing row gets an id if empty, exchange rates through AsignarCambiosHitos,
    ''' the IDCentroGestion of its work, and then the GeneralObras.RedondeoImportesA step.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraTrabajoFacturacion(ByVal doc As DocumentoObraAlquiler, ByVal services As ServiceProvider)
        Dim dtTrabFacturacionMod As DataTable = doc.dtTrabajoFacturacion.GetChanges
        If Not dtTrabFacturacionMod Is Nothing AndAlso dtTrabFacturacionMod.Rows.Count > 0 Then
            For Each row As DataRow In doc.dtTrabajoFacturacion.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                If Length(row("IDVencimiento")) = 0 Then row("IDVencimiento") = AdminData.GetAutoNumeric
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarCambiosHitos, row, services)
                ' The row's IDTrabajo must match a row in doc.dtTrabajos, because the
                ' IDCentroGestion of the first match is copied onto the invoicing row.
                Dim rows() As DataRow = doc.dtTrabajos.Select(New NumberFilterItem("IDTrabajo", row("IDTrabajo")).Compose(New AdoFilterComposer))
                row("IDCentroGestion") = rows(0)("IDCentroGestion")
                Dim oPrp As IPropertyAccessor = New DataRowPropertyAccessor(row)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf GeneralObras.RedondeoImportesA, oPrp, services)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rates are looked up only when both FechaVencimiento and IDMoneda are filled; otherwise the
    ''' row is left untouched.
    ''' </summary>
    <Task()> Public Shared Sub AsignarCambiosHitos(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim vnew As Boolean
        If (Length(data("FechaVencimiento")) > 0) AndAlso (Length(data("IDMoneda")) > 0) Then vnew = True
        If vnew Then
            Dim idMoneda As String = data("IDMoneda") & String.Empty
            Dim fecha As Date = Nz(data("FechaVencimiento"), Date.MinValue)
            ' For an added row the comparison values equal the current ones, so only a zero or
            ' empty CambioA or CambioB triggers a lookup. For a modified row they are the original
            ' values. For example, changing FechaVencimiento from the 1st to the 15th refetches
            ' the rates for the currency at the 15th.
            If data.RowState = DataRowState.Modified Then
                idMoneda = Nz(data("IDMoneda", DataRowVersion.Original), String.Empty)
                fecha = Nz(data("FechaVencimiento", DataRowVersion.Original), Date.MinValue)
            End If
            ' Or does not short-circuit, so all four conditions are always evaluated. Any one of
            ' them being true is enough to reload both CambioA and CambioB from MonedaCache.
            If data("IDMoneda") <> idMoneda Or data("FechaVencimiento") <> fecha Or Nz(data("CambioA"), 0) = 0 Or Nz(data("CambioB"), 0) = 0 Then
                Dim oMandCache As MonedaCache = services.GetService(Of MonedaCache)()
                Dim oMandInfo As MonedaInfo = oMandCache.GetMoneda(data("IDMoneda"), data("FechaVencimiento"))
                data("CambioA") = oMandInfo.CambioA
                data("CambioB") = oMandInfo.CambioB
            End If
        End If
    End Sub

    <Task()> Public Shared Sub AsignarValoresObraTarea(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dtTareasMod As DataTable = doc.dtTareas.GetChanges
        If Not dtTareasMod Is Nothing AndAlso dtTareasMod.Rows.Count > 0 Then
            ' Only modified task rows are passed through the state, date and sequence tasks; added
            ' rows are not visited by this loop.
            For Each rowTar As DataRow In doc.dtTareas.Select(Nothing, Nothing, DataViewRowState.ModifiedOriginal)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarEstadoTarea, rowTar, services)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarFechasTarea, rowTar, services)
                ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarSecuenciaTarea, rowTar, services)
            Next
        End If
    End Sub

    ''' <summary>
    ''' When IDContador is set, NTarea is taken from that counter. Otherwise an empty NTarea is
    ''' handed, with the row, the ObraTarea type name and the field name NTarea, to
    ''' Contador.LoadDefaultCounterValue.
    ''' </summary>
    <Task()> Public Shared Sub AsignarNTarea(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDContador")) > 0 Then
                data("NTarea") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data("IDContador"), services)
            ElseIf Length(data("NTarea")) = 0 Then
                Dim oCDC As New Contador.DatosDefaultCounterValue(data, GetType(ObraTarea).Name, "NTarea", Nothing)
                ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, oCDC, services)

            End If

        End If
    End Sub

    <Task()> Public Shared Sub AsignarEstadoTarea(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Modified Then
            ' Estado is changed only when FechaFinReal differs from its original value. Clearing
            ' the date gives Pendiente and setting it gives Realizada.
            If Nz(data("FechaFinReal"), Nothing) <> Nz(data("FechaFinReal", DataRowVersion.Original), Nothing) Then
                data("Estado") = IIf(Length(data("FechaFinReal")) = 0, enumotaEstado.Pendiente, enumotaEstado.Realizada)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This runs after AsignarEstadoTarea, so the date follows the state. A Realizada task with no
    ''' end date gets Today. Any other state clears FechaFinReal; for example, setting Estado back
    ''' to Pendiente while keeping the old date removes the date.
    ''' </summary>
    <Task()> Public Shared Sub AsignarFechasTarea(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Nz(data("Estado"), Nothing) = enumotaEstado.Realizada Then
            If Length(data("FechaFinReal")) = 0 Then
                data("FechaFinReal") = Today
            End If
        Else
            data("FechaFinReal") = DBNull.Value
        End If
    End Sub

    <Task()> Public Shared Sub AsignarSecuenciaTarea(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("Secuencia")) = 0 Then
            ' An empty Secuencia defaults to 1000.
            data("Secuencia") = 1000
        End If
    End Sub

    <Task()> Public Shared Sub AsignarValoresObraTrabajoOperario(ByVal doc As DocumentoObraAlquiler, ByVal services As ServiceProvider)
        Dim dtTrabOperMod As DataTable = doc.dtTrabajoOperario.GetChanges
        If Not dtTrabOperMod Is Nothing AndAlso dtTrabOperMod.Rows.Count > 0 Then
            For Each row As DataRow In doc.dtTrabajoOperario.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                If Length(row("IDTrabajoOpe")) = 0 Then row("IDTrabajoOpe") = AdminData.GetAutoNumeric
                ' Hours are pushed to the operator table only when the assignment names an
                ' operator.
                If Length(row("IDOperario")) > 0 Then
                    Dim oRow As New DataDocRow(doc, row)
                    ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ActualizarHorasObraOperario, oRow, services)
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' The operator's HorasPrev is changed by the difference between the assignment's new and old
    ''' planned hours. nHoras is the original HorasPrev for a modified row and 0 for an added one.
    ''' For example, an assignment going from 8 to 10 hours turns an operator total of 30 into 32.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarHorasObraOperario(ByVal data As DataDocRow, ByVal services As ServiceProvider)
        Dim nHoras As Double = 0
        If data.Row.RowState = DataRowState.Modified Then
            nHoras = data.Row("HorasPrev", DataRowVersion.Original)
        End If
        Dim doADD As New ObraOperario.DatosADDRecurso(data.Row("IDObra"), data.Row("IDOperario"))
        Dim dtOObraOper As DataTable = ProcessServer.ExecuteTask(Of ObraOperario.DatosADDRecurso, DataTable)(AddressOf ObraOperario.ADDRecurso, doADD, services)
        If Not dtOObraOper Is Nothing AndAlso dtOObraOper.Rows.Count > 0 Then
            ' An Added first row from ObraOperario.ADDRecurso is treated as a new operator record.
            ' It gets the hours and its values are copied as a new row into the document's
            ' dtOperario.
            If dtOObraOper.Rows(0).RowState = DataRowState.Added Then
                dtOObraOper.Rows(0)("HorasPrev") = Nz(dtOObraOper.Rows(0)("HorasPrev"), 0) + Nz(data.Row("HorasPrev"), 0) - nHoras
                CType(data.Doc, DocumentoObraAlquiler).dtOperario.Rows.Add(dtOObraOper.Rows(0).ItemArray)
            Else
                ' Otherwise the existing operator row is found in the document's dtOperario by
                ' IDObra and IDOperario, and the first match is adjusted, so that row must already
                ' be in the document.
                Dim oFilter As New Filter
                oFilter.Add(New NumberFilterItem("IDObra", data.Row("IDObra")))
                oFilter.Add(New StringFilterItem("IDOperario", data.Row("IDOperario")))
                Dim strfilter As String = oFilter.Compose(New AdoFilterComposer)
                Dim rws() As DataRow = CType(data.Doc, DocumentoObraAlquiler).dtOperario.Select(strfilter)
                rws(0)("HorasPrev") = Nz(rws(0)("HorasPrev"), 0) + Nz(data.Row("HorasPrev"), 0) - nHoras
            End If
        End If
    End Sub

    <Task()> Public Shared Sub AsignarValoresObraCaracteristica(ByVal doc As DocumentoObra, ByVal services As ServiceProvider)
        Dim dtCaracModificada As DataTable = doc.dtCaracteristicas.GetChanges

        If Not dtCaracModificada Is Nothing AndAlso dtCaracModificada.Rows.Count > 0 Then
            For Each rowCara As DataRow In doc.dtCaracteristicas.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                If Length(rowCara("IDCaracteristica")) = 0 Then
                    rowCara("IDCaracteristica") = AdminData.GetAutoNumeric
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Every pending operator row gets an IDOperObra if empty and then goes through
    ''' TratarDirProyecto, which may also change DirProyecto on other rows of the same table.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresObraOperario(ByVal doc As DocumentoObraAlquiler, ByVal services As ServiceProvider)
        Dim dtOperModificada As DataTable = doc.dtOperario.GetChanges
        If Not dtOperModificada Is Nothing AndAlso dtOperModificada.Rows.Count > 0 Then
            For Each rowObra As DataRow In doc.dtOperario.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedOriginal)
                If Length(rowObra("IDOperObra")) = 0 Then
                    rowObra("IDOperObra") = AdminData.GetAutoNumeric
                End If
                Dim oRow As New DataDocRow(doc, rowObra)
                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf TratarDirProyecto, oRow, services)
            Next
        End If
    End Sub

    <Task()> Public Shared Sub TratarDirProyecto(ByVal data As DataDocRow, ByVal services As ServiceProvider)
        If TypeOf data.Doc Is DocumentoObraAlquiler OrElse TypeOf data.Doc Is DocumentoObra Then
            Dim ofilter As New Filter
            ofilter.Add(New NumberFilterItem("IDObra", data.Row("IDObra")))
            ofilter.Add(New BooleanFilterItem("DirProyecto", True))
            Dim sFilter As String = ofilter.Compose(New AdoFilterComposer)
            ' The filter uses current values, so the row being processed is among the matches
            ' whenever its own DirProyecto is True.
            Dim rows() As DataRow = CType(data.Doc, DocumentoObraAlquiler).dtOperario.Select(sFilter)
            ' With no director in the work, this row becomes director; for example, the first
            ' operator added to a work is marked DirProyecto.
            If rows.Length = 0 Then
                data.Row("DirProyecto") = True
            Else
                If CBool(Nz(data.Row("DirProyecto"), False)) Then 'Inserta un operario con el campo DirProyecto=Si
                    For Each r As DataRow In rows 'Pone todos los registros anteriores con DirProyecto=No
                        If data.Row("IDOperObra") <> r("IDOperObra") Then
                            r("DirProyecto") = False
                        End If
                    Next
                ElseIf data.Row.RowState = DataRowState.Modified AndAlso data.Row("DirProyecto") <> data.Row("DirProyecto", DataRowVersion.Original) AndAlso rows.Length = 1 Then
                    data.Row("DirProyecto") = True
                    For Each r As DataRow In rows
                        If data.Row("IDOperObra") <> r("IDOperObra") Then
                            r("DirProyecto") = False
                        End If
                    Next
                End If
            End If
        End If
    End Sub

End Class
