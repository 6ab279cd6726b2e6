' Builds currency regularization journal entries through a four-step pipeline: load the accounts
' to regularize as entry headers, check that there is something to post, create each entry with
' PrcCrearAsientoRegDivisas, and return the posting result. PrepararDatosContabilizar runs the
' regularization SQL and creates one header per returned row. When a row is flagged for a double
' entry, AddContraAsiento appends a counter-entry header dated in a later period, either in the
' same exercise or in the next one. The header array travels inside DataAddContraAsiento and is
' replaced on every growth, so the caller must read it back after each call.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class PrcContabilizacionRegDivisas
    Inherits Process(Of DataPrcContabilizacionRegDivisas, ResultContabilizacion)

    ''' <summary>
    ''' The tasks run in the order they are registered, and each one consumes the previous task's
    ''' output, so the header array built first is what the later steps check and post.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcContabilizacionRegDivisas, AsientoCab())(AddressOf PrepararDatosContabilizar)
        AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        AddForEachTask(Of PrcCrearAsientoRegDivisas)()
        AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionRegDivisas, ByVal services As ServiceProvider) As AsientoCab()
        Dim prmFilter As New DiarioContable.DataGetSqlRegularizacionDivisas(data.IDEjercicio, data.FechaApunte, data.IDDivisa, data.CambioDivisa, data.Filtro)
        Dim prmSql As String = ProcessServer.ExecuteTask(Of DiarioContable.DataGetSqlRegularizacionDivisas, String)(AddressOf DiarioContable.GetSqlRegularizacionDivisas, _
                                                                   prmFilter, _
                                                                   services)
        Dim dtCC As DataTable = New DataEngine().Filter(prmSql, CType(Nothing, IFilter), Nothing, Nothing, False, False)
        Dim aAsientosCab(-1) As AsientoCabDivisa
        ' Passing no filter returns every row, sorted by exercise and then by account, which fixes
        ' the order of the headers. An empty query result returns an empty array and leaves the
        ' validation step with nothing to post.
        For Each row As DataRow In dtCC.Select(Nothing, "IDEjercicio,IDCContable")
            ' The array grows by one slot and keeps its existing headers, so the new header is
            ' always at the last index.
            ReDim Preserve aAsientosCab(aAsientosCab.Length)
            aAsientosCab(aAsientosCab.Length - 1) = New AsientoCabDivisa(CStr(row("IDEjercicio")), data.FechaApunte, enumDiarioTipoApunte.Regularizacion)
            aAsientosCab(aAsientosCab.Length - 1).DescApunte = data.DescApunte
            aAsientosCab(aAsientosCab.Length - 1).IDDivisa = data.IDDivisa
            Dim newElement As New ElementoContabilizar
            newElement.DescApunte = aAsientosCab(aAsientosCab.Length - 1).DescApunte
            newElement.NDocumento = CStr(row("IDCContable"))
            newElement.Row = row
            aAsientosCab(aAsientosCab.Length - 1).Add(newElement)
            ' A null DobleAsiento is read as False, so only rows flagged explicitly get a
            ' counter-entry.
            Dim DobleAsiento As Boolean = CBool(Nz(row("DobleAsiento"), False))
            If DobleAsiento Then
                Dim dataiAsiento As New DataAddContraAsiento(data.FechaApunte, row, aAsientosCab, data.DescApunte, data.IDDivisa)
                ProcessServer.ExecuteTask(Of DataAddContraAsiento)(AddressOf AddContraAsiento, dataiAsiento, services)
                ' AddContraAsiento reallocates the array with ReDim, so the local variable must
                ' take the returned one or the counter-entry header would be lost.
                aAsientosCab = dataiAsiento.aAsientosCab
            End If
        Next
        Return aAsientosCab
    End Function

    ''' <summary>
    ''' Appends at most one counter-entry header for the row's account. If the posting date falls in
    ''' the last closed period of the exercise, the header goes into the opening period of the next
    ''' exercise; otherwise it goes into the first day of the following period of the same exercise.
    ''' </summary>
    <Task()> Public Shared Sub AddContraAsiento(ByVal data As DataAddContraAsiento, ByVal services As ServiceProvider)
        Dim eiCache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        ' The cached exercise info decides below whether the next exercise is looked up among tax
        ' exercises or among default non-tax ones.
        Dim ieinfo As EjercicioContableInfo = eiCache.GetEntity(data.Row("IDEjercicio"))
        Dim BoEjercicioContable As New EjercicioContable
        Dim dtEjercicio As DataTable

        Dim fEjercicio As New Filter
        fEjercicio.Add(New StringFilterItem("IDEjercicio", data.Row("IDEjercicio")))
        fEjercicio.Add(New IsNullFilterItem("FechaDesde", False))
        fEjercicio.Add(New IsNullFilterItem("FechaHasta", False))
        ' Only closing periods with both dates set are read, sorted by IDMesCierre, so the last
        ' row holds the highest closed period.
        dtEjercicio = New Cierre().Filter(fEjercicio, "IDMesCierre", Nothing)

        'La funcionalidad de la rutina es también obtener el ultimo periodo en el que se ha realizado el cierre del ejercicio.
        'El periodo es utilizado en la generación del asiento de cierre
        Dim lngPeriodo As Integer
        ' With no closing periods, lngPeriodo stays 0.
        If dtEjercicio.Rows.Count > 0 Then lngPeriodo = CInt(dtEjercicio.Rows(dtEjercicio.Rows.Count - 1)("IDMesCierre"))

        Dim DataGetPeriodo As New Cierre.DataGetPeriodoFecha(CStr(data.Row("IDEjercicio")), data.FechaApunte)
        Dim iPeriodo As Integer = ProcessServer.ExecuteTask(Of Cierre.DataGetPeriodoFecha, Integer)(AddressOf Cierre.GetPeriodoFecha, _
                                                                                                 DataGetPeriodo, _
                                                                                                 services)

        ' For example, with closed periods 1 to 12, a date in period 12 sends the header to the
        ' next exercise, while a date in period 5 sends it to period 6 of the same exercise.
        If iPeriodo = lngPeriodo Then
            Dim f As New Filter
            If ieinfo.EjercicioTributario Then
                f.Add(New BooleanFilterItem("EjercicioTributario", True))
            Else
                f.Add(New BooleanFilterItem("Predeterminado", True))
                f.Add(New BooleanFilterItem("EjercicioTributario", False))
            End If
            ' The next exercise is the one whose IDEjercicioAnterior points to the row's exercise.
            ' Only the first match is used.
            f.Add(New StringFilterItem("IDEjercicioAnterior", data.Row("IDEjercicio")))

            Dim dt As DataTable = BoEjercicioContable.Filter(f)
            If dt.Rows.Count > 0 Then
                ' -1 marks a next exercise that has no usable closing periods; in that case no
                ' header is added and no error is raised.
                Dim IDMesCierre As Integer = -1
                Dim ID As String = CStr(dt.Rows(0)("IDEjercicio"))

                Dim fMesCierre As New Filter()

                fMesCierre.Add(New StringFilterItem("IDEjercicio", ID))
                fMesCierre.Add(New IsNullFilterItem("FechaDesde", False))
                fMesCierre.Add(New IsNullFilterItem("FechaHasta", False))

                Dim dtMesCierre As DataTable = New Cierre().Filter(fMesCierre, "IDMesCierre", Nothing)
                If dtMesCierre.Rows.Count > 0 Then
                    ' Because the rows are sorted, the first one is the lowest period, which
                    ' serves as the opening period of the next exercise.
                    IDMesCierre = CInt(dtMesCierre.Rows(0)("IDMesCierre"))
                End If
                If IDMesCierre <> -1 Then
                    Dim aPeriodoAperturaEjercicio As List(Of DataRow) = (From c As DataRow In dtMesCierre _
                                                                         Where c("IDMesCierre") = IDMesCierre _
                                                                         Select c).ToList
                    If aPeriodoAperturaEjercicio.Count > 0 Then

                        ' The counter-entry is dated on the start date of that opening period, not
                        ' on the original posting date.
                        Dim FechaApunte As Date = CDate(aPeriodoAperturaEjercicio(0)("FechaDesde"))
                        ReDim Preserve data.aAsientosCab(data.aAsientosCab.Length)
                        data.aAsientosCab(data.aAsientosCab.Length - 1) = New AsientoCabDivisa(ID, FechaApunte, enumDiarioTipoApunte.Regularizacion)
                        data.aAsientosCab(data.aAsientosCab.Length - 1).DescApunte = data.DescApunte
                        data.aAsientosCab(data.aAsientosCab.Length - 1).IDDivisa = data.IDDivisa
                        data.aAsientosCab(data.aAsientosCab.Length - 1).Contraapunte = True
                        Dim newElement As New ElementoContabilizar
                        newElement.DescApunte = data.aAsientosCab(data.aAsientosCab.Length - 1).DescApunte
                        newElement.NDocumento = CStr(data.Row("IDCContable"))
                        newElement.Row = data.Row
                        data.aAsientosCab(data.aAsientosCab.Length - 1).Add(newElement)
                    End If
                End If
            Else
                Dim strError As String
                strError = "No hay un Ejercicio Siguiente para el Ejercicio {0} vaya al Mantenimiento del Ejercicio Contable y establézcalo."
                ' Reports the missing next exercise with the exercise ID quoted into the message.
                ApplicationService.GenerateError(strError, Quoted(CStr(data.Row("IDEjercicio"))))
            End If
        Else
            'Se guardara el asiento de apertura el primer día del siguiente periodo al que se ha 
            'realizado el cierre de ejercicio
            iPeriodo += 1
            ' If no closing period has the following number, the list is empty and the row gets no
            ' counter-entry.
            Dim aPeriodoAperturaEjercicio As List(Of DataRow) = (From c As DataRow In dtEjercicio _
                                                                 Where c("IDMesCierre") = iPeriodo _
                                                                 Select c).ToList
            If aPeriodoAperturaEjercicio.Count > 0 Then

                Dim FechaApunte As Date = CDate(aPeriodoAperturaEjercicio(0)("FechaDesde"))
                ReDim Preserve data.aAsientosCab(data.aAsientosCab.Length)
                data.aAsientosCab(data.aAsientosCab.Length - 1) = New AsientoCabDivisa(CStr(data.Row("IDEjercicio")), FechaApunte, enumDiarioTipoApunte.Regularizacion)
                data.aAsientosCab(data.aAsientosCab.Length - 1).DescApunte = data.DescApunte
                data.aAsientosCab(data.aAsientosCab.Length - 1).IDDivisa = data.IDDivisa
                data.aAsientosCab(data.aAsientosCab.Length - 1).Contraapunte = True
                Dim newElement As New ElementoContabilizar
                newElement.DescApunte = data.aAsientosCab(data.aAsientosCab.Length - 1).DescApunte
                newElement.NDocumento = CStr(data.Row("IDCContable"))
                newElement.Row = data.Row
                data.aAsientosCab(data.aAsientosCab.Length - 1).Add(newElement)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Carries the inputs for AddContraAsiento. aAsientosCab is both input and output, because the
    ''' method replaces it with a larger array.
    ''' </summary>
    Public Class DataAddContraAsiento
        Public Row As DataRow
        Public FechaApunte As Date
        Public aAsientosCab() As AsientoCabDivisa
        Public DescApunte As String
        Public IDDivisa As String
        Public Sub New(ByVal FechaApunte As Date, ByVal Row As DataRow, ByVal aAsientosCab() As AsientoCabDivisa, ByVal DescApunte As String, ByVal IDDivisa As String)
            MyBase.New()
            Me.FechaApunte = FechaApunte
            Me.Row = Row
            Me.aAsientosCab = aAsientosCab
            Me.DescApunte = DescApunte
            Me.IDDivisa = IDDivisa
        End Sub
    End Class
End Class
