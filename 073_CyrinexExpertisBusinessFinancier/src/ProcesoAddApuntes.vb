' Runs the stages that post accounting entries, where each entry is the group of ledger lines
' sharing one NAsiento within an exercise. TransformarEnDocumentos splits the flat Apuntes and
' Analitica tables into one DocumentoAsientoContable per entry number. ValidarAsientosContables
' then runs a fixed chain of checks on each document. Each check records a state keyed by
' (IDEjercicio, NAsiento) in the single DataResultadoAddApuntes held by the ServiceProvider; later
' checks read that state and skip when it is no longer Correcto. Failing documents are copied into
' that result and dropped from the list. Other tasks delete generated rows from the in-memory
' tables, or remove a manually modified entry from the database and reset its rows to Added so
' that they are inserted again.
Option Compare Text

Imports System.Math
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio.PlanDeCuentas
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL


Partial Public Class ProcesoAddApuntes

    ''' <summary>
    ''' Identifies one entry by exercise and entry number, together with the in-memory tables its
    ''' lines and analytic rows are to be removed from; both delete tasks in this file take it as
    ''' input.
    ''' </summary>
    <Serializable()> _
    Public Class DataEliminarAsientosGenerados
        Public IDEjercicio As String
        Public NAsiento As Integer
        Public Asientos As DataPrcAddApuntes

        Public Sub New(ByVal IDEjercicio As String, ByVal NAsiento As Integer, ByVal Asientos As DataPrcAddApuntes)
            Me.IDEjercicio = IDEjercicio
            Me.NAsiento = NAsiento
            Me.Asientos = Asientos
        End Sub
    End Class


    ''' <summary>
    ''' Ignores data and returns the shared result object from the service provider. Every
    ''' validation in this file records its states on this same instance, so a caller reads the
    ''' accumulated outcome through it.
    ''' </summary>
    <Task()> Public Shared Function GetResultadoAddApuntes(ByVal data As Object, ByVal services As ServiceProvider) As DataResultadoAddApuntes
        Return services.GetService(Of DataResultadoAddApuntes)()
    End Function



#Region "ELIMINAR ASIENTOS GENERADOS"

    ''' <summary>
    ''' Selects the lines matching the exercise and entry number, and removes each one's analytic
    ''' rows before the line itself. Delete followed by AcceptChanges takes the rows out of the
    ''' tables entirely, so no pending deletion is left for a later save to send to the database.
    ''' </summary>
    <Task()> Public Shared Sub EliminarAsientosGenerados(ByVal data As DataEliminarAsientosGenerados, ByVal services As ServiceProvider)
        Dim objFilter As New Filter
        objFilter.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        objFilter.Add(New NumberFilterItem("NAsiento", data.NAsiento))
        Dim strDiaActual As String = objFilter.Compose(New AdoFilterComposer)
        Dim Apunte As DataRow
        ' The composed ADO filter string restricts Select to rows of this exercise and this entry
        ' number.
        For Each Apunte In data.Asientos.Apuntes.Select(strDiaActual)
            Dim AnaliticaApunte As DataRow
            ' Analytic rows are linked by IDApunte through a plain numeric expression; for a line
            ' with IDApunte 57 the filter reads "IDApunte=57".
            For Each AnaliticaApunte In data.Asientos.Analitica.Select("IDApunte=" & Apunte("IDApunte"))
                AnaliticaApunte.Delete()
                AnaliticaApunte.AcceptChanges()
            Next

            ' The line is deleted only after its analytic rows, because the inner Select reads
            ' Apunte("IDApunte"), and the current values of a row in Deleted state cannot be read.
            Apunte.Delete()
            Apunte.AcceptChanges()
        Next
    End Sub

    ''' <summary>
    ''' Same removal as EliminarAsientosGenerados, except that AcceptChanges is called only on rows
    ''' that Delete left attached. A row in Added state becomes Detached as soon as it is deleted,
    ''' so it needs no commit.
    ''' </summary>
    <Task()> Public Shared Sub EliminarAsientosContabilizados(ByVal data As DataEliminarAsientosGenerados, ByVal services As ServiceProvider)
        Dim objFilter As New Filter
        objFilter.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        objFilter.Add(New NumberFilterItem("NAsiento", data.NAsiento))
        Dim strDiaActual As String = objFilter.Compose(New AdoFilterComposer)
        Dim Apunte As DataRow
        For Each Apunte In data.Asientos.Apuntes.Select(strDiaActual)
            Dim AnaliticaApunte As DataRow
            For Each AnaliticaApunte In data.Asientos.Analitica.Select("IDApunte=" & Apunte("IDApunte"))
                AnaliticaApunte.Delete()
                ' Only rows still in the table, now in Deleted state, are committed; detached ones
                ' are already gone.
                If AnaliticaApunte.RowState <> DataRowState.Detached Then AnaliticaApunte.AcceptChanges()
            Next

            Apunte.Delete()
            If Apunte.RowState <> DataRowState.Detached Then Apunte.AcceptChanges()
        Next
    End Sub

#End Region

#Region " Transformar en Documentos"

    ''' <summary>
    ''' Walks the lines sorted by NAsiento, then IDApunte descending, and opens a new document
    ''' whenever the entry number changes. Each line, and the analytic rows linked to it, is
    ''' imported into the current document. For lines with NAsiento 5, 5, 7 the result is two
    ''' documents, the first holding two lines. The list comes back in ascending entry-number order.
    ''' </summary>
    <Task()> Public Shared Function TransformarEnDocumentos(ByVal data As DataPrcAddApuntes, ByVal services As ServiceProvider) As ArrayList
        Dim listDoc As New ArrayList
        ' Starts at 0; the first row whose NAsiento differs from it opens the first document, and
        ' each later change of number opens another.
        Dim nAsientoActual As Integer
        Dim docActual As DocumentoAsientoContable
        Dim idApunte As Integer
        Dim Apunte As DataRow
        For Each Apunte In data.Apuntes.Select(Nothing, "NAsiento,IDApunte desc")
            If Apunte.RowState <> DataRowState.Deleted Then
                If nAsientoActual <> Apunte("NAsiento") Then
                    ' The new document is built from the first line of its group and carries the
                    ' process-level AsientoManual flag, which decides later whether the
                    ' manual-only checks run.
                    docActual = New DocumentoAsientoContable(Apunte, services)
                    docActual.AsientoManual = data.AsientoManual
                    nAsientoActual = Apunte("NAsiento")
                    listDoc.Add(docActual)
                End If
                ' idApunte keeps the value read here, before any new number is assigned, and the
                ' analytic lookup below uses it.
                idApunte = Nz(Apunte("IDApunte"), 0)
                ' A missing or non-positive IDApunte is replaced by a fresh number from
                ' AdminData.GetAutoNumeric, written to the source row before it is imported, so
                ' the source and the document copy agree.
                If idApunte <= 0 Then Apunte("IDApunte") = AdminData.GetAutoNumeric
                ' An empty value date defaults to the line's own date.
                If Length(Apunte("FechaValor")) = 0 Then
                    Apunte("FechaValor") = Apunte("FechaApunte")
                End If
                ' ImportRow copies values and row state into the document's table, so a row Added
                ' in the source stays Added in the document.
                docActual.dtApuntes.ImportRow(Apunte)
            End If

            ' The analytic filter uses the IDApunte read before renumbering. Analytic rows keyed
            ' with a temporary id of -3 are found for a line that had -3, and are then repointed
            ' at the line's newly assigned number before they are imported.
            If Not data.Analitica Is Nothing AndAlso data.Analitica.Rows.Count > 0 Then

                Dim objFilter As New Filter
                objFilter.Add(New NumberFilterItem("IDApunte", idApunte))
                Dim strFilter As String = objFilter.Compose(New AdoFilterComposer)

                Dim AnaliticaApunte As DataRow() = data.Analitica.Select(strFilter)
                If Not AnaliticaApunte Is Nothing AndAlso AnaliticaApunte.Length > 0 Then
                    Dim AnaliticaApunte1 As DataRow
                    For Each AnaliticaApunte1 In AnaliticaApunte
                        If Apunte.RowState <> DataRowState.Deleted Then
                            ' Rewriting IDApunte on the analytic row, in the source table too,
                            ' keeps the link to the line valid inside the document after
                            ' renumbering.
                            AnaliticaApunte1("IDApunte") = Apunte("IDApunte")
                            docActual.dtAnalitica.ImportRow(AnaliticaApunte1)
                        End If
                    Next
                End If
            End If
        Next
        Return listDoc
    End Function

#End Region

#Region " Validación Asientos Contables"

    ''' <summary>
    ''' For each document the checks run in a fixed order. Afterwards the shared state for its
    ''' exercise and entry is read, and any document not left Correcto is copied into the result,
    ''' queued for removal and followed by a call to Comunes.RollbackTransaction. The list passed in
    ''' is trimmed in place, so the caller keeps only the documents that passed.
    ''' </summary>
    <Task()> Public Shared Sub ValidarAsientosContables(ByVal data As ArrayList, ByVal services As ServiceProvider)
        'Supongo que tengo asientos manuales y no manuales
        'Tengo asientos de liquidaciones de IVA, etc.
        'Llamo a todas las validaciones comunes
        'Sólo si el asiento es manual validaciones relativa a descripción, etc.

        Dim docEliminados As New ArrayList
        For Each value As DocumentoAsientoContable In data
            ' Order matters: ValidarPeriodoCerrado and ValidarAnaliticaAsiento act only while the
            ' state is still Correcto, so a failure found by an earlier check suppresses them for
            ' that document.
            ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ValidacionesAsientosManuales, value, services)
            ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ValidarCuentaExisteEnPlan, value, services)
            ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ValidarNAsientoExistente, value, services)
            ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ValidarAsientoDescuadrado, value, services)
            ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ValidarPeriodoCerrado, value, services)

            'Validar que el total de analítica por apunte no sea mayor que el apunte
            ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ValidarAnaliticaAsiento, value, services)


            ' Estados is created on demand here as well, so GetEstado can be asked even when no
            ' check recorded anything.
            Dim Resultado As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
            If Resultado.Estados Is Nothing Then Resultado.Estados = New EstadosAsiento
            If Resultado.Estados.GetEstado(value.IDEjercicio, value.NAsiento).Estado <> ResultadoADDApuntes.Correcto Then
                ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf PrepararResultadoErroneo, value, services)
                docEliminados.Add(value)
                ' RollbackTransaction is called once for each failing document, inside the loop
                ' and before later documents are checked.
                ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.RollbackTransaction, True, services)
            End If
        Next
        ' Removal waits until after the loop because changing an ArrayList while For Each walks it
        ' breaks the enumeration.
        If docEliminados.Count > 0 Then
            For Each doc As DocumentoAsientoContable In docEliminados
                data.Remove(doc)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Collects the rows of failing documents into the result. The first failure hands its own two
    ''' tables to a new DataPrcAddApuntes; later failures append their lines and analytic rows to
    ''' those tables with ImportRow, so the result ends up holding every rejected entry.
    ''' </summary>
    <Task()> Public Shared Sub PrepararResultadoErroneo(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        'En el servicio de tipo DataResultadoAddApuntes se solapará el DataPrcAddApuntes
        'con cada Documento
        Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        If oDocumentosErroneos.Asientos Is Nothing Then
            oDocumentosErroneos.Asientos = New DataPrcAddApuntes(data.dtApuntes, data.dtAnalitica, False)
        Else
            Dim row As DataRow
            For Each row In data.dtApuntes.Rows
                oDocumentosErroneos.Asientos.Apuntes.ImportRow(row)
            Next
            For Each row In data.dtAnalitica.Rows
                oDocumentosErroneos.Asientos.Analitica.ImportRow(row)
            Next
        End If
    End Sub


#Region " Validaciones Asientos Manuales "

    ''' <summary>
    ''' Field-level checks run only for documents flagged AsientoManual; generated entries skip them
    ''' and face only the common checks called from ValidarAsientosContables.
    ''' </summary>
    <Task()> Public Shared Sub ValidacionesAsientosManuales(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        If data.AsientoManual Then
            ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ValidarCuentaObligatoria, data, services)
            ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ValidarFechaObligatoria, data, services)
            ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ValidarFechaFueraEjercicio, data, services)
            ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ValidarNAsientoObligatorio, data, services)
            ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ValidarDescApunteObligatorio, data, services)
            ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf ValidarImporteObligatorio, data, services)
        End If
    End Sub

    ''' <summary>
    ''' Two passes. The first selects lines whose IDCContable is null and records an error if any
    ''' exist. Otherwise the non-null lines are scanned and a zero-length value, such as an empty
    ''' string, counts as missing too. At most one error is recorded per document.
    ''' </summary>
    <Task()> Public Shared Sub ValidarCuentaObligatoria(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim objFilter As New Filter
        objFilter.Add(New IsNullFilterItem("IDCContable", True))
        Dim strFiltro As String = objFilter.Compose(New AdoFilterComposer)
        Dim listApunte As DataRow()
        listApunte = data.dtApuntes.Select(strFiltro)
        If Not listApunte Is Nothing AndAlso listApunte.Length > 0 Then
            'Falta la Cuenta Contable, es un error
            Dim strErr As String = AdminData.GetMessageText("La Cuenta Contable es un dato obligatorio. Revise sus apuntes.")
            ' In the state constructor the fourth argument carries an account in analytic states
            ' and the fifth a period number in closed-period states; plain field errors leave them
            ' as "" and -1.
            Dim EstadoDocumento As New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Erroneo, "", -1, strErr)
            Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
            If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
            oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, EstadoDocumento)
        Else 'Todos los apuntes tienen CCotable
            objFilter.Clear()
            objFilter.Add(New IsNullFilterItem("IDCContable", False))
            Dim strFiltroAdo As String = objFilter.Compose(New AdoFilterComposer)
            For Each apunte As DataRow In data.dtApuntes.Select(strFiltroAdo)
                If Length(apunte("IDCContable")) = 0 Then
                    'Tenemos una cuenta contable que no existe
                    Dim strErr As String = AdminData.GetMessageText("La Cuenta Contable es un dato obligatorio. Revise sus apuntes.")
                    Dim EstadoDocumento As New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Erroneo, "", -1, strErr)
                    Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
                    If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
                    oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, EstadoDocumento)
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same two-pass pattern as the account check, applied to FechaApunte: a null date or a
    ''' zero-length one is rejected, with a single error per document.
    ''' </summary>
    <Task()> Public Shared Sub ValidarFechaObligatoria(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim objFilter As New Filter
        objFilter.Add(New IsNullFilterItem("FechaApunte", True))
        Dim strFiltro As String = objFilter.Compose(New AdoFilterComposer)
        Dim listApunte As DataRow()
        listApunte = data.dtApuntes.Select(strFiltro)
        If Not listApunte Is Nothing AndAlso listApunte.Length > 0 Then
            'Falta la Fecha, es un error
            Dim strErr As String = AdminData.GetMessageText("La Fecha Apunte es un dato obligatorio. Revise sus apuntes.")
            Dim EstadoDocumento As New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Erroneo, "", -1, strErr)
            Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
            If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
            oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, EstadoDocumento)
        Else 'Todos los apuntes tienen FechaApunte
            objFilter.Clear()
            objFilter.Add(New IsNullFilterItem("FechaApunte", False))
            Dim strFiltroAdo As String = objFilter.Compose(New AdoFilterComposer)
            For Each apunte As DataRow In data.dtApuntes.Select(strFiltroAdo)
                If Length(apunte("FechaApunte")) = 0 Then
                    'Tenemos una FechaApunte que no existe
                    Dim strErr As String = AdminData.GetMessageText("La Fecha Apunte es un dato obligatorio. Revise sus apuntes.")
                    Dim EstadoDocumento As New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Erroneo, "", -1, strErr)
                    Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
                    If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
                    oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, EstadoDocumento)
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Looks up the document's exercise in the entity cache and rejects the document at the first
    ''' line dated before FechaDesde or after FechaHasta. Both bounds are inclusive, so a line dated
    ''' on the exercise's last day passes and one dated the day after fails. It does not check
    ''' whether an earlier date check already failed.
    ''' </summary>
    <Task()> Public Shared Sub ValidarFechaFueraEjercicio(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim service As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim ejercicio As EjercicioContableInfo = service.GetEntity(data.IDEjercicio)
        For Each apunte As DataRow In data.dtApuntes.Rows
            If apunte("FechaApunte") < ejercicio.FechaDesde OrElse apunte("FechaApunte") > ejercicio.FechaHasta Then
                Dim strErr As String = AdminData.GetMessageText("Revise la Fecha de sus Apuntes. Alguna fecha está fuera de Ejercicio.")
                Dim EstadoDocumento As New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Erroneo, "", -1, strErr)
                Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
                If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
                oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, EstadoDocumento)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same two-pass pattern for the entry number: null, zero-length or 0 all count as missing.
    ''' </summary>
    <Task()> Public Shared Sub ValidarNAsientoObligatorio(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim objFilter As New Filter
        objFilter.Add(New IsNullFilterItem("NAsiento", True))
        Dim strFiltro As String = objFilter.Compose(New AdoFilterComposer)
        Dim listApunte As DataRow()
        listApunte = data.dtApuntes.Select(strFiltro)
        If Not listApunte Is Nothing AndAlso listApunte.Length > 0 Then
            'Falta el num. asiento, es un error
            Dim strErr As String = AdminData.GetMessageText("El Num. Asiento es un dato obligatorio. Revise sus apuntes.")
            Dim EstadoDocumento As New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Erroneo, "", -1, strErr)
            Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
            If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
            oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, EstadoDocumento)
        Else 'Todos los apuntes tienen NAsiento
            objFilter.Clear()
            objFilter.Add(New IsNullFilterItem("NAsiento", False))
            Dim strFiltroAdo As String = objFilter.Compose(New AdoFilterComposer)
            For Each apunte As DataRow In data.dtApuntes.Select(strFiltroAdo)
                ' A line carrying NAsiento 0 is rejected just like an empty one.
                If Length(apunte("NAsiento")) = 0 OrElse apunte("NAsiento") = 0 Then
                    'Tenemos un NAsiento que no existe
                    Dim strErr As String = AdminData.GetMessageText("El Num. Asiento es un dato obligatorio. Revise sus apuntes.")
                    Dim EstadoDocumento As New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Erroneo, "", -1, strErr)
                    Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
                    If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
                    oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, EstadoDocumento)
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rejects new entry numbers already used in the exercise. Non-null lines are visited in
    ''' NAsiento order and one database lookup is made per distinct number. Unlike the other checks,
    ''' the state is keyed by the line's own NAsiento rather than the document's.
    ''' </summary>
    <Task()> Public Shared Sub ValidarNAsientoExistente(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim dataEngine As New DataEngine
        Dim objFilter As New Filter
        objFilter.Add(New IsNullFilterItem("NAsiento", False))
        Dim strFiltroAdo As String = objFilter.Compose(New AdoFilterComposer)
        Dim nAsientoAct As Integer
        Dim apunte As DataRow
        For Each apunte In data.dtApuntes.Select(strFiltroAdo, "NAsiento")
            ' nAsientoAct holds the last number handled, starting at 0, so repeated lines of the
            ' same entry do not repeat the query.
            If nAsientoAct <> Nz(apunte("NAsiento"), 0) Then
                ' Only lines in Added state are checked against tbDiarioContable; lines in any
                ' other state are not queried.
                If apunte.RowState = DataRowState.Added AndAlso Length(apunte("NAsiento")) > 0 Then
                    Dim objFilter2 As New Filter
                    objFilter2.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
                    objFilter2.Add(New StringFilterItem("NAsiento", apunte("NAsiento")))
                    ' Only existence matters, so the query asks for a single IDApunte and tests
                    ' whether any row came back.
                    Dim dtResult As DataTable = dataEngine.Filter("tbDiarioContable", objFilter2, "TOP 1 IDApunte", Nothing, False, False)
                    If dtResult.Rows.Count > 0 Then
                        'Existe el nAsiento en el ejercicio
                        Dim strErr As String = AdminData.GetMessageText("El Nº Asiento ya existe en el Ejercicio.")
                        Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
                        Dim EstadoDocumento As New DataAsientoEstado(data.IDEjercicio, apunte("NAsiento"), ResultadoADDApuntes.Erroneo, "", -1, strErr)
                        If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
                        oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, apunte("NAsiento"), EstadoDocumento)
                    End If
                End If
                nAsientoAct = Nz(apunte("NAsiento"), 0)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same two-pass pattern for DescApunte: a null description or a zero-length one is rejected,
    ''' once per document.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDescApunteObligatorio(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim objFilter As New Filter
        objFilter.Add(New IsNullFilterItem("DescApunte", True))
        Dim strFiltro As String = objFilter.Compose(New AdoFilterComposer)
        Dim listApunte As DataRow()
        listApunte = data.dtApuntes.Select(strFiltro)
        If Not listApunte Is Nothing AndAlso listApunte.Length > 0 Then
            'Falta la Descripcion, es un error
            Dim strErr As String = AdminData.GetMessageText("La Descripción del Apunte es un dato obligatorio. Revise sus apuntes.")
            Dim EstadoDocumento As New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Erroneo, "", -1, strErr)
            Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
            If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
            oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, EstadoDocumento)
        Else 'Todos los apuntes tiene descripción
            objFilter.Clear()
            objFilter.Add(New IsNullFilterItem("DescApunte", False))
            Dim strFiltroAdo As String = objFilter.Compose(New AdoFilterComposer)
            For Each apunte As DataRow In data.dtApuntes.Select(strFiltroAdo)
                If Length(apunte("DescApunte")) = 0 Then
                    'Tenemos un Desc Apunte que no tiene descripcions
                    Dim strErr As String = AdminData.GetMessageText("La Descripción del Apunte es un dato obligatorio. Revise sus apuntes.")
                    Dim EstadoDocumento As New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Erroneo, "", -1, strErr)
                    Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
                    If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
                    oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, EstadoDocumento)
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' A line whose debit and credit amounts are both null or zero is rejected. A debit of 0 with a
    ''' credit of 10 passes, while 0 with null fails. The first offending line stops the scan.
    ''' </summary>
    <Task()> Public Shared Sub ValidarImporteObligatorio(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        For Each apunte As DataRow In data.dtApuntes.Rows
            If Nz(apunte("ImpDebeA"), 0) = 0 AndAlso Nz(apunte("ImpHaberA"), 0) = 0 Then
                'Error
                Dim strErr As String = AdminData.GetMessageText("Revise los importes de sus Apuntes. No puede ser 0.")
                Dim EstadoDocumento As New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Erroneo, "", -1, strErr)
                Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
                If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
                oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, EstadoDocumento)
                Exit For
            End If
        Next
    End Sub

#End Region

#Region " Validaciones Comunes "

    ''' <summary>
    ''' Looks up each line's account by primary key in PlanContable, using the exercise stored on
    ''' the line itself. The first account not found records an error whose message names the
    ''' account and the document's exercise.
    ''' </summary>
    <Task()> Public Shared Sub ValidarCuentaExisteEnPlan(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim Pl As New PlanContable
        For Each apunte As DataRow In data.dtApuntes.Rows
            Dim cuenta As DataTable = Pl.SelOnPrimaryKey(apunte("IDEjercicio"), apunte("IDCContable"))
            If cuenta Is Nothing OrElse cuenta.Rows.Count = 0 Then
                'Cuenta Contable no existe
                Dim strErr As String = AdminData.GetMessageText("La Cuenta Contable " & Quoted(CStr(apunte("IDCContable"))) & _
                                                                ", no existe en el Ejercicio Contable " & Quoted(data.IDEjercicio) & ".")
                Dim EstadoDocumento As New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Erroneo, "", -1, strErr)
                Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
                If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
                oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, EstadoDocumento)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Records the Descuadrado state, with no message, when AsientoDescuadrado reports that the
    ''' lines do not balance; it never records Erroneo.
    ''' </summary>
    <Task()> Public Shared Sub ValidarAsientoDescuadrado(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim EstadoAsiento As DataAsientoEstado, bAsientoDescuadrado As Boolean
        bAsientoDescuadrado = ProcessServer.ExecuteTask(Of DocumentoAsientoContable, Boolean)(AddressOf AsientoDescuadrado, data, services)
        If bAsientoDescuadrado Then
            Dim oDocumentosErroneos As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
            EstadoAsiento = New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Descuadrado, "", -1, "")
            If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
            oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, EstadoAsiento)
        End If
    End Sub
    ''' <summary>
    ''' Sums ImpApunteA over every line, which relies on the amount carrying its sign so that a
    ''' balanced entry totals zero. The total is scaled to whole units of the currency's last
    ''' decimal, made absolute and truncated; any non-zero result means unbalanced. An empty or
    ''' missing table returns False.
    ''' </summary>
    <Task()> Public Shared Function AsientoDescuadrado(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider) As Boolean
        Dim bAsientosDescuadrados As Boolean, decTotalDescuadre As Decimal
        If Not data.dtApuntes Is Nothing AndAlso data.dtApuntes.Rows.Count > 0 Then
            ' The currency's decimal count is resolved for the document's FechaApunte, or for
            ' today when that date is null.
            Dim infoMoneda As MonedaInfo = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, CDate(Nz(data.FechaApunte, Today)), services)
            If data.dtApuntes.Rows.Count > 0 Then
                decTotalDescuadre = data.dtApuntes.AsEnumerable().Sum(Function(c) CType(c("ImpApunteA"), Decimal))
                ' With 2 decimals, a total of 0.004 becomes 0.4, which truncates to 0 and counts
                ' as balanced. A total of -0.01 becomes 1 and counts as unbalanced. Residues below
                ' one unit of the last decimal are ignored.
                decTotalDescuadre = CType(Int(Abs(decTotalDescuadre * 10 ^ infoMoneda.NDecimalesImporte)), Decimal)
            End If
            bAsientosDescuadrados = decTotalDescuadre <> 0
        End If
        Return bAsientosDescuadrados
    End Function

    ''' <summary>
    ''' Acts only while the entry is still Correcto. If the exercise is closed it records Erroneo
    ''' with a message. Otherwise, for entry types that TipoApunteEspecial does not exempt, it finds
    ''' the period of FechaApunte and records PeriodoCerrado, carrying that period number, when the
    ''' period is already closed.
    ''' </summary>
    <Task()> Public Shared Sub ValidarPeriodoCerrado(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim Estado As DataAsientoEstado, oDocumentosErroneos As DataResultadoAddApuntes
        oDocumentosErroneos = services.GetService(Of DataResultadoAddApuntes)()
        If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
            If oDocumentosErroneos.Estados.GetEstado(data.IDEjercicio, data.NAsiento).Estado = ResultadoADDApuntes.Correcto Then
                'Ejercicio cerrado.
                If oDocumentosErroneos.Estados Is Nothing Then oDocumentosErroneos.Estados = New EstadosAsiento
                Dim Ejercicio As EjercicioContableInfo
                Dim serviceEj As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                Ejercicio = serviceEj.GetEntity(data.IDEjercicio)
                If Ejercicio.EjercicioCerrado Then
                    'Provocar error
                    Estado = New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Erroneo, "", -1, "")
                    With Estado
                        .MensajeError = AdminData.GetMessageText(ParseFormatString("El Ejercicio | está cerrado. No se permite introducir apuntes en períodos cerrados.", Quoted(data.IDEjercicio)))
                    End With
                    oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, Estado)
                Else
                    'Si no está cerrado por ejercicio, comprobar que el MONTH del FechaApunte no sea igual o menor al último mes cerrado.
                    'con 435, No debemos permitir asientos de tipo 435 en periodo cerrado.
                    If Not ProcessServer.ExecuteTask(Of enumDiarioTipoApunte, Boolean)(AddressOf DiarioContable.TipoApunteEspecial, data.IDTipoApunte, services) Then
                        ' The period is derived from the document's exercise and FechaApunte by
                        ' Cierre.GetPeriodoFecha, then compared with the exercise's last closed
                        ' month.
                        Dim prd As New Cierre.DataGetPeriodoFecha(data.IDEjercicio, data.FechaApunte)
                        Dim nPeriodo As Integer = ProcessServer.ExecuteTask(Of Cierre.DataGetPeriodoFecha, Integer)(AddressOf Cierre.GetPeriodoFecha, prd, services)
                        ' UltimoMesCerrado 0 means no month is closed. With UltimoMesCerrado 3, a
                        ' line in period 3 is rejected and one in period 4 passes.
                        If Ejercicio.UltimoMesCerrado > 0 AndAlso Ejercicio.UltimoMesCerrado >= nPeriodo Then
                            Estado = New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.PeriodoCerrado, "", nPeriodo, "")
                            oDocumentosErroneos.Estados.AddEstado(data.IDEjercicio, data.NAsiento, Estado)
                        End If
                    End If

                End If
            End If
    End Sub

    ''' <summary>
    ''' Runs only when analytics are enabled and the entry is still Correcto, and skips special
    ''' entry types. For each line whose account takes analytics, it checks that analytic rows
    ''' exist, that their amounts add up to the line's amount, and that no analytic percentage is
    ''' negative. It uses Continue For, so several lines of one document can each add a state naming
    ''' their account.
    ''' </summary>
    <Task()> Public Shared Sub ValidarAnaliticaAsiento(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim pa As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
        If pa.AplicarAnalitica Then
            Dim Estado As DataAsientoEstado
            Dim Resultado As DataResultadoAddApuntes
            Resultado = services.GetService(Of DataResultadoAddApuntes)()

            ' A document already rejected by an earlier check is left alone, so it gets no extra
            ' analytic states.
            If Not Resultado.Estados Is Nothing AndAlso Resultado.Estados.GetEstado(data.IDEjercicio, data.NAsiento).Estado <> ResultadoADDApuntes.Correcto Then
                Exit Sub
            End If

            If Resultado.Estados Is Nothing Then Resultado.Estados = New EstadosAsiento
            If Not ProcessServer.ExecuteTask(Of enumDiarioTipoApunte, Boolean)(AddressOf DiarioContable.TipoApunteEspecial, data.IDTipoApunte, services) Then
                For Each rowApunte As DataRow In data.dtApuntes.Rows
                    ' Built from the line's own exercise and account, and shared by the
                    ' TratarAnaliticaCuenta and CuentaAnalitica calls below.
                    Dim infoCuenta As New DataEjercicioPlan(rowApunte("IDEjercicio"), rowApunte("IDCContable"), Nothing)
                    If ProcessServer.ExecuteTask(Of DataEjercicioPlan, Boolean)(AddressOf FinancieroGeneral.TratarAnaliticaCuenta, infoCuenta, services) Then
                        'Comprobar si hay analitica
                        Dim oFilterAnalitica As New Filter, primary As String, rowsAnalitica As DataRow()
                        oFilterAnalitica.Add(New NumberFilterItem("IDApunte", rowApunte("IDApunte")))
                        primary = oFilterAnalitica.Compose(New AdoFilterComposer)
                        rowsAnalitica = data.dtAnalitica.Select(primary)
                        ' With no analytic rows, FaltaAnalitica is recorded only when
                        ' CuentaAnalitica says the account requires them; otherwise the line is
                        ' accepted as is.
                        If rowsAnalitica Is Nothing OrElse rowsAnalitica.Length = 0 Then
                            If ProcessServer.ExecuteTask(Of DataEjercicioPlan, Boolean)(AddressOf PlanContable.CuentaAnalitica, infoCuenta, services) Then
                                'No se ha introducido nada de analitica. ERROR
                                Estado = New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.FaltaAnalitica, rowApunte("IDCContable"), -1, "")
                                Resultado.Estados.AddEstado(data.IDEjercicio, data.NAsiento, Estado)
                            End If
                            Continue For
                        End If
                        'Hay analitica.
                        'Comprobar porcentaje
                        Dim Moneda As MonedaCache = services.GetService(Of MonedaCache)()
                        ' The decimal count here comes from the cached currency A, with no date,
                        ' unlike AsientoDescuadrado, which resolves it by the document's date.
                        Dim infoMoneda As MonedaInfo = Moneda.MonedaA
                        Dim importeAnalitica As Double
                        ' Compute sums ImporteA over this line's analytic rows; Nz turns a null
                        ' sum into 0. With 2 decimals, parts of 60.004 and 39.996 against a line
                        ' of 100 round equal and pass, whereas 60 and 39.99 give 99.99 and record
                        ' DescuadradoAnalitica.
                        importeAnalitica = Nz(data.dtAnalitica.Compute("SUM(ImporteA)", oFilterAnalitica.Compose(New AdoFilterComposer)), 0)
                        If xRound(importeAnalitica, infoMoneda.NDecimalesImporte) <> xRound(CDbl(rowApunte("ImpApunteA")), infoMoneda.NDecimalesImporte) Then
                            Estado = New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.DescuadradoAnalitica, rowApunte("IDCContable"), -1, "")
                            Resultado.Estados.AddEstado(data.IDEjercicio, data.NAsiento, Estado)
                            Continue For
                        End If
                        'Comprobar % negativos
                        Dim ArrRowAnalitica As DataRow()
                        ' This Select runs over the whole document's analytic table, not only the
                        ' current line's rows, so a negative percentage anywhere in the document
                        ' records a state for each line that reaches this point.
                        ArrRowAnalitica = data.dtAnalitica.Select("Porcentaje<0")
                        If Not ArrRowAnalitica Is Nothing AndAlso ArrRowAnalitica.Length > 0 Then
                            Estado = New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.DescuadradoAnalitica, rowApunte("IDCContable"), -1, "")
                            Resultado.Estados.AddEstado(data.IDEjercicio, data.NAsiento, Estado)
                            Continue For
                        End If
                    End If
                Next rowApunte
            End If
        End If
    End Sub

#End Region

#End Region


#Region "Funciones para eliminar Asiento Original cuando es modificado manualmente"

    ''' <summary>
    ''' Loads the stored lines of the old entry number and, if any exist, deletes them through
    ''' DiarioContable.DeleteWhereFilter with the same filter. It then turns the in-memory lines of
    ''' that entry back into Added rows, with their analytic rows when analytics are enabled, so the
    ''' later save inserts them rather than updating records that no longer exist.
    ''' </summary>
    <Task()> Public Shared Sub EliminarAsientoModificado(ByVal data As DataPrcAddApunteModificacion, ByVal services As ServiceProvider)
        Dim AsientoBD As DataTable
        Dim flt As New Filter
        flt.Add("NAsiento", FilterOperator.Equal, data.NAsientoOld)
        flt.Add("IDEjercicio", FilterOperator.Equal, data.IDEjercicio)
        ' Only the row count of this result is used, to decide whether there is anything to
        ' delete.
        AsientoBD = New DiarioContable().Filter(flt, Nothing, Nothing)

        If AsientoBD.Rows.Count > 0 Then '9-11-2009 - Nunca deberia ser 0
            Dim datos As New DiarioContable.DataDeleteWhereFilter(data.IDEjercicio, flt)
            ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, datos, services)

            Dim ParAnalitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

            'Para que pueda insertar el apunte, hay que dejar el estado como aNew, por si es modificación, está en Modified
            Dim rowApunte As DataRow, AnaliticaApunte As DataRow

            For Each rowApunte In data.Apuntes.Select()
                ' A Modified line qualifies when it belongs to the exercise and either still
                ' carries the old number or has had its number changed. A line renumbered from 12
                ' to 15, with NAsientoOld 12, meets both conditions. Option Compare Text makes
                ' string comparisons here case-insensitive.
                If rowApunte.RowState = DataRowState.Modified AndAlso _
                    (rowApunte("IDEjercicio") = data.IDEjercicio AndAlso _
                    (rowApunte("NAsiento") = data.NAsientoOld OrElse rowApunte("NAsiento") <> rowApunte("NAsiento", DataRowVersion.Original))) Then
                    ' SetAdded is allowed only on Unchanged rows, so AcceptChanges first makes the
                    ' Modified row Unchanged.
                    rowApunte.AcceptChanges()
                    rowApunte.SetAdded()
                    If ParAnalitica.AplicarAnalitica AndAlso data.Analitica.Rows.Count > 0 Then
                        'Recorremos la analitica
                        For Each AnaliticaApunte In data.Analitica.Select("IDApunte = " & Nz(rowApunte("IDApunte"), 0))
                            AnaliticaApunte.AcceptChanges()
                            AnaliticaApunte.SetAdded()
                        Next
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' For every line not deleted, when analytics are enabled, loads its stored rows from
    ''' DiarioContableCentro, deletes them all and saves, which costs one read and one update per
    ''' line. Every in-memory analytic row not deleted is then reset to Added so the following save
    ''' inserts it again.
    ''' </summary>
    <Task()> Public Shared Sub EliminarAnaliticaAsientoModificado(ByVal data As DataPrcAddApunteModificacion, ByVal services As ServiceProvider)
        'Eliminamos toda la analítica del Asiento
        'Con esta tarea siempre eliminamos el asiento modificado con Analítica.
        Dim ParAnalitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
        Dim oFAnalitica As New Filter
        Dim rowApunte As DataRow
        For Each rowApunte In data.Apuntes.Rows
            If rowApunte.RowState <> DataRowState.Deleted Then
                ' One filter object is reused, cleared on each pass so that it holds only the
                ' current line's IDApunte.
                oFAnalitica.Clear()
                oFAnalitica.Add(New NumberFilterItem("IDApunte", rowApunte("IDApunte")))
                If ParAnalitica.AplicarAnalitica Then
                    Dim dtAnaliticaBD As DataTable = New DiarioContableCentro().Filter(oFAnalitica, Nothing, Nothing)
                    Dim rwAnaliticaApunte As DataRow
                    For Each rwAnaliticaApunte In dtAnaliticaBD.Rows
                        rwAnaliticaApunte.Delete()
                    Next
                    BusinessHelper.UpdateTable(dtAnaliticaBD)
                End If
            End If
        Next

        'Para que pueda insertar el apunte, hay que dejar el estado como aNew, por si es modificación, está en Modified
        If ParAnalitica.AplicarAnalitica AndAlso Not data.Analitica Is Nothing Then
            ' AcceptChanges comes first because SetAdded requires an Unchanged row; rows in
            ' Deleted state are skipped.
            Dim rowAnalitica As DataRow
            For Each rowAnalitica In data.Analitica.Rows
                If rowAnalitica.RowState <> DataRowState.Deleted Then
                    rowAnalitica.AcceptChanges()
                    rowAnalitica.SetAdded()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Marks every line not deleted with the Modificacion generation type. Deleted rows are skipped
    ''' because writing a value to a row in Deleted state throws.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarTipoGeneracion(ByVal data As DataPrcAddApunteModificacion, ByVal services As ServiceProvider)
        Dim rowApunte As DataRow
        For Each rowApunte In data.Apuntes.Rows
            If rowApunte.RowState <> DataRowState.Deleted Then
                rowApunte("TipoGeneracion") = enumTipoGeneracionApunte.Modificacion
            End If
        Next
    End Sub

#End Region

End Class
