' Saves one accounting entry, meaning its journal rows (dtApuntes) and analytic rows
' (dtAnalitica), as four tasks run in the order they are registered. The first task fills derived
' fields on each journal row, the second aligns analytic amount signs, the third writes both
' tables in a transaction, and the fourth merges the rows and an Ok status into the
' DataResultadoAddApuntes object taken from the service provider. That shared result object
' carries per-entry statuses in Estados, which the middle tasks check so they can skip an entry
' already marked as not Ok. OnException records an Error status there and rolls the transaction
' back.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class PrcAddAsientoTx
    Inherits Process(Of DocumentoAsientoContable)


    ''' <summary>
    ''' Order matters: the sign step reads ImpApunteA after rows are completed, saving happens after
    ''' both edits, and the result is built only from saved data.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DocumentoAsientoContable)(AddressOf CompletarApuntes)

        AddTask(Of DocumentoAsientoContable)(AddressOf InvertirSignoAnalitica)

        AddTask(Of DocumentoAsientoContable)(AddressOf GrabarAsiento)

        AddTask(Of DocumentoAsientoContable)(AddressOf PrepararResultado)
    End Sub

    ''' <summary>
    ''' A Nothing or empty journal table leaves the entry untouched. The period is computed once for
    ''' the whole entry and then applied to every row.
    ''' </summary>
    <Task()> Public Shared Sub CompletarApuntes(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)

        If data.dtApuntes Is Nothing OrElse data.dtApuntes.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim ctx As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        Dim n As Integer = 0
        Dim periodo As Integer = ProcessServer.ExecuteTask(Of DocumentoAsientoContable, Integer)(AddressOf ObtenerPeriodoAsiento, data, services)

        For Each apunte As DataRow In data.dtApuntes.Rows
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarFechaIntroduccion, apunte, services)
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarFechaValor, apunte, services)
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarMayores, apunte, services)
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf AplicarGestionDivisas, apunte, services)
            ProcessServer.ExecuteTask(Of DataAsignarPeriodo)(AddressOf AsignarPeriodo, New DataAsignarPeriodo(apunte, periodo), services)

            ' Note numbers go only to rows with text. The last used number is fetched lazily on
            ' the first such row and then increased per text row. For example, if the fetch
            ' returns 7 and rows 1 and 3 have text, row 1 is offered 7 and row 3 is offered 8.
            If Length(apunte("texto")) > 0 Then
                If n = 0 Then
                    n = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf DiarioContable.ObtenerUltimoNumeroNota, data.IDEjercicio, services)
                End If
                ProcessServer.ExecuteTask(Of DataAsignarNumeroNota)(AddressOf AsignarNumeroNota, New DataAsignarNumeroNota(apunte, n), services)
                n = n + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closing, regularization and opening entries use the fiscal year's special periods. Every
    ''' other type derives the period from the entry's date within IDEjercicio.
    ''' </summary>
    <Task()> Public Shared Function ObtenerPeriodoAsiento(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider) As Integer
        Dim periodos As Cierre.DataGetPeriodosEspeciales
        Dim dataPeriodo As Cierre.DataGetPeriodoFecha
        periodos = ProcessServer.ExecuteTask(Of String, Cierre.DataGetPeriodosEspeciales)(AddressOf Cierre.GetPeriodosEspeciales, data.IDEjercicio, services)

        If data.IDTipoApunte = enumDiarioTipoApunte.Cierre Then
            Return periodos.PeriodoCierre
        ElseIf data.IDTipoApunte = enumDiarioTipoApunte.Regularizacion Then
            Return periodos.PeriodoRegularizacion
        ElseIf data.IDTipoApunte = enumDiarioTipoApunte.Apertura Then
            Return periodos.PeriodoApertura
        Else
            dataPeriodo = New Cierre.DataGetPeriodoFecha(data.IDEjercicio, data.FechaApunte)
            Return ProcessServer.ExecuteTask(Of Cierre.DataGetPeriodoFecha, Integer)(AddressOf Cierre.GetPeriodoFecha, dataPeriodo, services)
        End If

    End Function

    ''' <summary>
    ''' Only an empty value is replaced, so a date already supplied by the caller is kept.
    ''' </summary>
    <Task()> Public Shared Sub AsignarFechaIntroduccion(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("FechaIntroduccion")) = 0 Then
            data("FechaIntroduccion") = Date.Today
        End If
    End Sub

    ''' <summary>
    ''' An empty value date defaults to the row's own FechaApunte.
    ''' </summary>
    <Task()> Public Shared Sub AsignarFechaValor(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("FechaValor")) = 0 Then
            data("FechaValor") = data("FechaApunte")
        End If
    End Sub

    ''' <summary>
    ''' Stores the first one to six characters of the account as prefixes. For example, "4300001"
    ''' gives "4", "43", … "430000". An account shorter than six characters, such as "43", makes
    ''' Mayor3 to Mayor6 all "43".
    ''' </summary>
    <Task()> Public Shared Sub AsignarMayores(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("Mayor1") = Left(CStr(data("IDCContable")), 1)
        data("Mayor2") = Left(CStr(data("IDCContable")), 2)
        data("Mayor3") = Left(CStr(data("IDCContable")), 3)
        data("Mayor4") = Left(CStr(data("IDCContable")), 4)
        data("Mayor5") = Left(CStr(data("IDCContable")), 5)
        data("Mayor6") = Left(CStr(data("IDCContable")), 6)
    End Sub

    ''' <summary>
    ''' Runs only when the year and account are set and ImpMoneda is not null.
    ''' </summary>
    <Task()> Public Shared Sub AplicarGestionDivisas(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEjercicio")) > 0 AndAlso _
            Length(data("IDCContable")) <> 0 AndAlso _
            Not IsDBNull(data("ImpMoneda")) Then


            Dim f As New Filter()
            f.Add(New StringFilterItem("IDEjercicio", data("IDEjercicio")))
            f.Add(New StringFilterItem("IDCContable", data("IDCContable")))
            f.Add(New IsNullFilterItem("IDDivisa", False))
            ' Looks up the account in tbPlanContable among rows with a non-null IDDivisa, so a hit
            ' means the account has a currency. This is one query per journal row.
            Dim dt As DataTable = New BE.DataEngine().Filter("tbPlanContable", f, Nothing, Nothing, False, False)

            If dt.Rows.Count > 0 Then
                ' An explicit IDMoneda on the row wins over the account's currency.
                If Length(data("IDMoneda")) = 0 Then
                    data("IDMoneda") = dt.Rows(0)("IDDivisa")
                End If
            Else
                ' Si es una cuenta sin gestión de divisas ponemos el ImpMoneda a 0
                If Length(data("IDMoneda")) = 0 Then
                    data("ImpMoneda") = 0
                End If
            End If

        End If

    End Sub

    <Task()> Public Shared Sub AsignarNumeroNota(ByVal data As DataAsignarNumeroNota, ByVal services As ServiceProvider)
        ' A null NumeroTexto counts as 0, and any existing non-zero number is kept.
        If Nz(data.Apunte("NumeroTexto"), 0) = 0 Then
            data.Apunte("NumeroTexto") = data.NumeroNota
        End If
    End Sub

    <Task()> Public Shared Sub AsignarPeriodo(ByVal data As DataAsignarPeriodo, ByVal services As ServiceProvider)
        ' Mes is set when empty, or when a modified row's FechaApunte differs from its original
        ' value, so editing a date recalculates the period. Unchanged modified rows keep their
        ' Mes.
        If Length(data.Apunte("Mes")) = 0 _
            OrElse (data.Apunte.RowState = DataRowState.Modified _
                    AndAlso data.Apunte("FechaApunte") <> data.Apunte("FechaApunte", DataRowVersion.Original)) Then
            data.Apunte("Mes") = data.Periodo
        End If
    End Sub

    ''' <summary>
    ''' Does nothing unless ParametroAnalitica.AplicarAnalitica is set. It also skips when there are
    ''' no analytic rows or when this entry already has a non-Ok status.
    ''' </summary>
    <Task()> Public Shared Sub InvertirSignoAnalitica(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim param As ParametroAnalitica

        param = services.GetService(Of ParametroAnalitica)()

        If param.AplicarAnalitica Then
            If data.dtAnalitica Is Nothing OrElse data.dtAnalitica.Rows.Count = 0 Then
                Exit Sub
            End If

            Dim ctx As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
            If Not ctx.Estados Is Nothing _
                AndAlso ctx.Estados.GetEstado(data.IDEjercicio, data.NAsiento).Estado <> ResultadoADDApuntes.Ok Then
                Exit Sub
            End If

            For Each apunte As DataRow In data.dtApuntes.Rows
                Dim factor As Integer
                ' The factor is -1, 0 or 1 from the sign of ImpApunteA, with null counting as 0.
                factor = CInt(Math.Sign(Nz(apunte("ImpApunteA"), 0)))

                Dim filtro As Filter
                filtro = New Filter()
                filtro.Add(New NumberFilterItem("IDApunte", apunte("IDApunte")))
                Dim strFilter As String
                ' Composes an ADO-style filter string so DataTable.Select can find the analytic
                ' rows belonging to this journal row.
                strFilter = filtro.Compose(New AdoFilterComposer)

                Dim rows As DataRow()
                rows = data.dtAnalitica.Select(strFilter)

                For Each row As DataRow In rows
                    ' Analytic amounts take the journal row's sign while keeping their magnitude.
                    ' For example, ImpApunteA -250 turns ImporteA 100 into -100. A zero or null
                    ' ImpApunteA makes both amounts 0.
                    row("ImporteA") = factor * Math.Abs(Nz(row("ImporteA"), 0))
                    row("ImporteB") = factor * Math.Abs(Nz(row("ImporteB"), 0))
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Skips entries whose recorded status is not Ok. Both tables go in one UpdatePackage between
    ''' begin and commit. An exception here reaches OnException, which calls the rollback.
    ''' </summary>
    <Task()> Public Shared Sub GrabarAsiento(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim ctx As DataResultadoAddApuntes
        Dim up As UpdatePackage
        ctx = services.GetService(Of DataResultadoAddApuntes)()

        If Not ctx.Estados Is Nothing _
            AndAlso ctx.Estados.GetEstado(data.IDEjercicio, data.NAsiento).Estado <> ResultadoADDApuntes.Ok _
        Then
            Exit Sub
        End If

        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

        up = New UpdatePackage()
        up.Add(data.dtApuntes)
        up.Add(data.dtAnalitica)
        BusinessHelper.UpdatePackage(up)
        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, False, services)
    End Sub

    <Task()> Public Shared Sub PrepararResultado(ByVal data As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim ctx As DataResultadoAddApuntes
        ctx = services.GetService(Of DataResultadoAddApuntes)()

        ' The first call wraps this entry's tables in a new DataPrcAddApuntes. Later calls with
        ' the same services append copies via ImportRow, so the result accumulates rows across
        ' entries.
        If ctx.Asientos Is Nothing Then
            ctx.Asientos = New DataPrcAddApuntes(data.dtApuntes, data.dtAnalitica, False)
        Else
            For Each row As DataRow In data.dtApuntes.Rows
                ctx.Asientos.Apuntes.ImportRow(row)
            Next

            For Each row As DataRow In data.dtAnalitica.Rows
                ctx.Asientos.Analitica.ImportRow(row)
            Next
        End If

        If ctx.Estados Is Nothing Then
            ctx.Estados = New EstadosAsiento()
        End If

        ' Only when the status reported for this entry is Ok are its rows added to
        ' NumApuntesGenerados and an Ok status stored.
        If ctx.Estados.GetEstado(data.IDEjercicio, data.NAsiento).Estado = ResultadoADDApuntes.Ok Then
            ctx.NumApuntesGenerados += data.dtApuntes.Rows.Count
            ctx.Estados.AddEstado(data.IDEjercicio, data.NAsiento, _
                New DataAsientoEstado(data.IDEjercicio, data.NAsiento, ResultadoADDApuntes.Ok, "", -1, ""))
        End If

    End Sub

    ''' <summary>
    ''' Records an Error status carrying the exception message for the entry in TaskData, rolls
    ''' back, and returns Exit.
    ''' </summary>
    Protected Overrides Function OnException(ByVal exceptionArgs As ProcessExceptionArgs) As OnExceptionBehaviour
        Dim services As ServiceProvider
        Dim data As DocumentoAsientoContable
        Dim ctx As DataResultadoAddApuntes

        ' The rollback task receives this freshly created provider, not exceptionArgs.Services.
        services = New ServiceProvider
        data = CType(exceptionArgs.TaskData, DocumentoAsientoContable)

        ctx = exceptionArgs.Services.GetService(Of DataResultadoAddApuntes)()
        ' Creates a result object and an Estados collection when none exist, so that AddEstado
        ' always has a target.
        If ctx Is Nothing Then
            ctx = New DataResultadoAddApuntes()
        End If

        If ctx.Estados Is Nothing Then
            ctx.Estados = New EstadosAsiento()
        End If

        ctx.Estados.AddEstado(data.IDEjercicio, data.NAsiento, _
            New DataAsientoEstado(data.IDEjercicio, data.NAsiento, _
                  ResultadoADDApuntes.Error, "", -1, _
                  exceptionArgs.Exception.Message))

        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.RollbackTransaction, True, services)

        Return OnExceptionBehaviour.Exit
    End Function

    ''' <summary>
    ''' Pairs a journal row with the note number offered to it by CompletarApuntes.
    ''' </summary>
    Public Class DataAsignarNumeroNota
        Public Apunte As DataRow
        Public NumeroNota As Integer
        Public Sub New(ByVal Apunte As DataRow, ByVal NumeroNota As Integer)
            Me.Apunte = Apunte
            Me.NumeroNota = NumeroNota
        End Sub
    End Class

    ''' <summary>
    ''' Pairs a journal row with the period computed once for its entry.
    ''' </summary>
    Public Class DataAsignarPeriodo
        Public Apunte As DataRow
        Public Periodo As Integer
        Public Sub New(ByVal Apunte As DataRow, ByVal Periodo As Integer)
            Me.Apunte = Apunte
            Me.Periodo = Periodo
        End Sub
    End Class

End Class
