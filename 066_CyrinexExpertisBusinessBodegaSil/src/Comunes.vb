' Shared process tasks for sending accounting entries (asientos). They append created elements and
' errors to the LogProcess held by the service provider, build an Or filter over entry IDs, reject
' tables whose IDAsiento values repeat, and reduce entry rows to distinct NIFEs/SYNOLOREs header
' pairs. The two log tasks share state only through that provider-held LogProcess, so they must be
' given the same ServiceProvider to write to one log.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Global


Public Class Comunes

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.TaskAttribute()> _
    Public Shared Sub RegistrarElementoProcesoLog(ByVal nElemento As String, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        Dim oCreacion As New Business.General.CreateElement
        oCreacion.NElement = nElemento

        Dim oProceso As Business.General.LogProcess = services.GetService(Of Business.General.LogProcess)()
        ' ReDim Preserve to the current count grows the array by one slot and keeps the existing
        ' entries: a log with 2 elements becomes length 3, and index 2 receives the new one.
        ' CreatedElements must already be an array, even an empty one.
        ReDim Preserve oProceso.CreatedElements(oProceso.CreatedElements.Count())
        oProceso.CreatedElements(oProceso.CreatedElements.Count() - 1) = oCreacion
    End Sub

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.TaskAttribute()> _
    Public Shared Sub RegistrarErrorProcesoLog(ByVal dataError As Business.General.ClassErrors, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        Dim oProceso As Business.General.LogProcess = services.GetService(Of Business.General.LogProcess)()

        ' Same grow-by-one append as for created elements, applied to the Errors array.
        ReDim Preserve oProceso.Errors(oProceso.Errors.Count())
        oProceso.Errors(oProceso.Errors.Count() - 1) = dataError
    End Sub

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.TaskAttribute()> _
    Public Shared Function CrearFiltroAsientos(ByVal data() As Guid, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As Cyrinex.Expertis.Engine.Filter
        ' Items are joined with Or, so a row matches when its IDAsiento equals any of the given
        ' Guids.
        Dim fltCabeceras As New Cyrinex.Expertis.Engine.Filter(Engine.FilterUnionOperator.Or)

        For Each idAsiento As Guid In data
            fltCabeceras.Add(New Cyrinex.Expertis.Engine.GuidFilterItem("IDAsiento", idAsiento))
        Next

        Return fltCabeceras
    End Function

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.TaskAttribute()> _
    Public Shared Function ComprobarAsientosDuplicados(ByVal dtAsientos As DataTable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As Boolean
        Dim noExisteDuplicidad As Boolean = True
        If dtAsientos IsNot Nothing AndAlso dtAsientos.Rows.Count > 0 Then
            Dim nIDElementos As Integer = (From c In dtAsientos.AsEnumerable Select c("IDAsiento") Distinct).Count
            ' Fewer distinct IDAsiento values than rows means some ID repeats. Rows (G1,R1),
            ' (G1,R1) and (G2,R2) give 2 distinct values against 3 rows.
            If (nIDElementos < dtAsientos.Rows.Count) Then
                ' Only groups that share both IDAsiento and NumRefInterno are listed, so the
                ' example yields "R1". An ID repeated with different NumRefInterno values still
                ' fails the check but lists nothing.
                Dim rowsGrouped = From c In dtAsientos.AsEnumerable Group c By grp = New With {Key .IDAsiento = c("IDAsiento"), Key .NumRefInterno = c("NumRefInterno")} Into Group Where Group.Count > 1
                Dim datosDuplicados As String = String.Empty

                If rowsGrouped.Count > 0 Then
                    For Each grp In rowsGrouped
                        If Length(datosDuplicados) > 0 Then
                            datosDuplicados &= ","
                        End If
                        datosDuplicados &= grp.grp.NumRefInterno
                    Next
                End If

                noExisteDuplicidad = False
                Engine.BE.ApplicationService.GenerateError("Algún registro se intenta enviar por duplicado, revise los datos del mismo. Registro: |", Quoted(datosDuplicados))
            End If
        End If
        Return noExisteDuplicidad
    End Function

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.TaskAttribute()> _
    Public Shared Function GetCabecerasEnvio(ByVal dtAsientos As DataTable, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As DataCabecerasAsientos()
        ' Null or empty input returns this empty array rather than Nothing.
        Dim dtCabeceras As DataCabecerasAsientos() = New DataCabecerasAsientos() {}
        If dtAsientos IsNot Nothing AndAlso dtAsientos.Rows.Count > 0 Then

            ' One group per NIFEs and SYNOLOREs pair. Rows (A,1), (A,1), (A,2) give two headers.
            Dim cabeceras = From c In dtAsientos.AsEnumerable Group c By NIFEs = c("NIFEs"), SYNOLOREs = c("SYNOLOREs") Into Group

            ' Each header is unique because of the grouping, and the SYNOLOREs value is stored in
            ' Caees.
            dtCabeceras = (From grp In cabeceras Select New DataCabecerasAsientos With {.Nifes = CType(grp.NIFEs, String), .Caees = CType(grp.SYNOLOREs, String)}).Distinct().ToArray

        End If
        Return dtCabeceras
    End Function

End Class
