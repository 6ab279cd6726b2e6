' Handles year-end journal work. It posts a closing entry and marks its fiscal year closed, builds
' and posts an opening entry that mirrors the previous year's closing rows, and undoes opening,
' closing and regularization entries by deleting their rows. Posting runs through the
' PrcAddApuntes process. That process returns a state per fiscal year, and each state decides
' whether an error is raised or the year is updated. Regularization can only be undone when no
' closing entry exists. The file also lists unbalanced entries for a grid and offers an instance
' wrapper for an account balance query. Text comparison is on, so string tests such as DH = "D"
' ignore case.
Option Compare Text

Imports System.Collections.Generic
Imports System.Linq
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business
Partial Public Class DiarioContable
    Inherits BusinessHelper

#Region " Asientos de Cierre/Apertura/Regularizaciones "

    ''' <summary>
    ''' Actualiza el asiento de cierre generando los asientos necesarios.
    ''' </summary>
    ''' <param name="data">Información para el cierre</param>
    ''' <returns>Número de apuntes generados</returns>
    <Task()> Public Shared Function ActualizarAsientoCierre(ByVal data As ResultContabilizacion, ByVal services As ServiceProvider) As Integer

        ' With no fiscal years given, the function leaves at once and returns the Integer default
        ' of 0. Only the first year in VectorEjercicios is checked for a prior regularization.
        If data.VectorEjercicios Is Nothing OrElse data.VectorEjercicios.Count = 0 Then Exit Function

        ' Comprobar que se haya hecho el asiento de regularización
        Dim filtro As New Filter
        filtro.Add(New StringFilterItem("IDEjercicio", data.VectorEjercicios(0)))
        filtro.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.AsientoDeRegularizacion))
        Dim dt As DataTable = New DiarioContable().Filter(filtro)
        ' When no regularization entry is found, closing is blocked only if the year has rows
        ' whose Mayor1 is 6 or 7. A year without such rows may close without a regularization
        ' entry.
        If dt.Rows.Count = 0 Then
            Dim filtro2 As New Filter(FilterUnionOperator.And)
            filtro2.Add(New StringFilterItem("IDEjercicio", data.VectorEjercicios(0)))
            ' filtro3 is an Or group nested inside the And filter, giving IDEjercicio = year And
            ' (Mayor1 = 6 Or Mayor1 = 7).
            Dim filtro3 As New Filter(FilterUnionOperator.Or)
            filtro3.Add(New NumberFilterItem("Mayor1", FilterOperator.Equal, 6))
            filtro3.Add(New NumberFilterItem("Mayor1", FilterOperator.Equal, 7))
            filtro2.Add(filtro3)
            Dim dataAsiento As DataTable = New DiarioContable().Filter(filtro2)
            If dataAsiento.Rows.Count > 0 Then
                ApplicationService.GenerateError("No se ha hecho el Asiento de Regularización previo.")
            End If
        End If

        ' The transaction covers both the posting of the closing rows and the EjercicioCerrado
        ' updates below, which are committed together at CommitTx.
        AdminData.BeginTx()

        Dim paramProc As New DataPrcAddApuntes(data.Asientos, Nothing, False)
        ' PrcAddApuntes posts the rows in data.Asientos. It reports one DataAsientoEstado per
        ' fiscal year in Estados, keyed by year ID, plus the count of generated postings that this
        ' function returns.
        Dim result As DataResultadoAddApuntes = CType(ProcessServer.RunProcess(GetType(PrcAddApuntes), paramProc), DataResultadoAddApuntes)

        If Not result.Estados Is Nothing AndAlso result.Estados.Items().Count > 0 Then
            For Each IDEjercicio As String In result.Estados.Items.Keys
                Dim dataEstado As DataAsientoEstado = result.Estados.Items(IDEjercicio)
                ' A year whose posting did not end in Contab_OK has its state turned into a
                ' message by GetMensajeError, which is then raised. A year posted with Contab_OK
                ' is marked closed instead.
                If dataEstado.Estado <> enumResultContabilizacion.Contab_OK Then
                    Dim sError As String = ProcessServer.ExecuteTask(Of DataAsientoEstado, String)(AddressOf DataAsientoEstado.GetMensajeError, dataEstado, services)
                    ApplicationService.GenerateError(sError)
                Else
                    ' Cerrar ejercicio
                    Dim negEjercicio As New EjercicioContable
                    ' The year is read by primary key using the state's IDEjercicio. If no row
                    ' comes back, the flag is simply not set and no error is raised.
                    Dim dtEjercicio As DataTable = negEjercicio.SelOnPrimaryKey(dataEstado.IDEjercicio)

                    If (Not IsNothing(dtEjercicio)) AndAlso (dtEjercicio.Rows.Count > 0) Then
                        dtEjercicio.Rows(0)("EjercicioCerrado") = True
                        negEjercicio.Update(dtEjercicio)
                    End If
                End If
            Next
        End If

        AdminData.CommitTx(True)

        ' The result is the number of postings generated by the process, not the number of years
        ' closed.
        Return result.NumApuntesGenerados

    End Function

    ''' <summary>
    ''' Genera el asiento de apertura del nuevo ejercicio a partir del asiento de cierre del ejercicio anterior
    ''' </summary>
    ''' <param name="data">Información del asiento de apertura(ejercicio y número de asiento)</param>
    ''' <returns>Número de apuntes generados</returns>
    <Task()> Public Shared Function AsientoApertura(ByVal data As DataAsiento, ByVal services As ServiceProvider) As Integer

        ' The proposal is Nothing when the previous year has no closing rows. In that case nothing
        ' is posted and the Else branch runs.
        Dim propuestaApertura As ResultContabilizacion = ProcessServer.ExecuteTask(Of DataAsiento, ResultContabilizacion)(AddressOf GetPropuestaAsientoApertura, data, services)
        If Not (propuestaApertura Is Nothing) AndAlso Not (propuestaApertura.Asientos Is Nothing) AndAlso propuestaApertura.Asientos.Rows.Count > 0 Then

            Dim paramProc As New DataPrcAddApuntes(propuestaApertura.Asientos, Nothing, False)
            ' This method opens no transaction of its own around the posting, unlike
            ' ActualizarAsientoCierre.
            Dim result As DataResultadoAddApuntes = CType(ProcessServer.RunProcess(GetType(PrcAddApuntes), paramProc), DataResultadoAddApuntes)

            If Not result.Estados Is Nothing AndAlso result.Estados.Items().Count > 0 Then
                For Each IDEjercicio As String In result.Estados.Items.Keys
                    Dim dataEstado As DataAsientoEstado = result.Estados.Items(IDEjercicio)

                    ' Only failed states are acted on here. A year posted with Contab_OK needs no
                    ' further update, because opening does not change the year's closed flag.
                    If dataEstado.Estado <> enumResultContabilizacion.Contab_OK Then
                        Dim sError As String = ProcessServer.ExecuteTask(Of DataAsientoEstado, String)(AddressOf DataAsientoEstado.GetMensajeError, dataEstado, services)
                        ApplicationService.GenerateError(sError)
                    End If
                Next
            End If
            Return result.NumApuntesGenerados
        Else
            ' False converts to 0 under the Integer return type, so "nothing to open" is reported
            ' as zero postings.
            Return False
        End If
    End Function

    ''' <summary>Proposición de asiento de apertura</summary>
    <Task()> Public Shared Function GetPropuestaAsientoApertura(ByVal data As DiarioContable.DataAsiento, ByVal services As ServiceProvider) As ResultContabilizacion
        Dim negPlcCon As New PlanContable
        Dim negDiaCon As New DiarioContable

        Dim dtDiaCon As DataTable
        Dim IDEjercicioAnterior As String = String.Empty
        Dim dtPlanCont As DataTable
        Dim asiento As ResultContabilizacion

        'Cargar hash con los ejercicios
        Dim cacheEjercicios As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))
        ' The target year's info comes from the EntityInfoCache held in services. Its
        ' IDEjercicioAnterior names the year whose closing rows are mirrored, and it is kept only
        ' when non-empty.
        Dim infoEjercicio As EjercicioContableInfo = cacheEjercicios.GetEntity(data.IDEjercicio)
        If Length(infoEjercicio.IDEjercicioAnterior) > 0 Then
            IDEjercicioAnterior = infoEjercicio.IDEjercicioAnterior
        End If

        ' Filtramos la tabla diario por los asientos de cierre
        Dim filtro As New Filter
        filtro.Add(New StringFilterItem("IDEjercicio", IDEjercicioAnterior))
        ' The source rows are the previous year's journal rows with IDTipoApunte 8. Each source
        ' row produces exactly one opening row.
        filtro.Add(New NumberFilterItem("IDTipoApunte", 8))
        dtDiaCon = negDiaCon.Filter(filtro)
        If dtDiaCon.Rows.Count > 0 Then
            ' Utilizamos el mecanismo de obtención de propuesta de asiento de traspaso

            Dim dataAsiento As DataTable = dtDiaCon.Clone
            'Recorremos cada uno de los asientos de cierre
            Dim filas As List(Of DataRow) = (From item In dtDiaCon Select item).ToList
            If Not filas Is Nothing AndAlso filas.Count > 0 Then
                For Each fila As DataRow In filas
                    ' The account must exist in the new year's chart. When it is missing, the
                    ' previous year's row is copied with IDEjercicio replaced and saved at once. A
                    ' second closing row for the same account then finds it already saved and
                    ' copies nothing.
                    dtPlanCont = negPlcCon.SelOnPrimaryKey(data.IDEjercicio, fila("IDCContable"))
                    If dtPlanCont.Rows.Count = 0 Then
                        Dim dt As DataTable = negPlcCon.SelOnPrimaryKey(IDEjercicioAnterior, fila("IDCContable"))
                        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                            Dim fn As DataRow = dtPlanCont.NewRow
                            fn.ItemArray = dt.Rows(0).ItemArray
                            fn.Item("IDEjercicio") = data.IDEjercicio
                            dtPlanCont.Rows.Add(fn)
                            negPlcCon.Update(dtPlanCont)
                        End If
                    End If

                    ' Each opening row takes the target year, the requested FechaAsiento and
                    ' NAsiento, and the translated description. Every amount is mirrored from the
                    ' source row.
                    Dim row As DataRow = dataAsiento.NewRow
                    row("IDCContable") = fila("IDCContable")
                    row("IDEjercicio") = data.IDEjercicio
                    row("FechaApunte") = data.FechaAsiento
                    row("NAsiento") = data.NAsiento
                    row("DescApunte") = AdminData.GetMessageText("Asiento de Apertura")

                    row("IdTipoApunte") = enumDiarioTipoApunte.AsientoApertura

                    ' El asiento de apertura es el inverso al de cierre
                    row("ImpApunteA") = -fila("ImpApunteA")
                    row("ImpApunteB") = -fila("ImpApunteB")
                    ' Debe and Haber swap through temporaries while ImpApunte values change sign.
                    ' For example, a closing row with ImpDebeA 0, ImpHaberA 250 and ImpApunteA
                    ' -250 becomes ImpDebeA 250, ImpHaberA 0 and ImpApunteA 250.
                    Dim ImpDebeA As Double = fila("ImpDebeA")
                    Dim ImpDebeB As Double = fila("ImpDebeB")
                    row("ImpDebeA") = fila("ImpHaberA")
                    row("ImpDebeB") = fila("ImpHaberB")
                    row("ImpHaberA") = ImpDebeA
                    row("ImpHaberB") = ImpDebeB
                    ' A null ImpMoneda is taken as 0 before negation. IDMoneda is copied only when
                    ' non-empty; otherwise the column keeps its default.
                    row("ImpMoneda") = -Nz(fila("ImpMoneda"), 0)
                    If Length(fila("IDMoneda")) > 0 Then
                        row("IDMoneda") = fila("IDMoneda")
                    End If
                    ' MesCierre is always cleared on the opening row, whatever the closing row
                    ' held.
                    row("MesCierre") = DBNull.Value
                    ' DH flips. Under Option Compare Text a lowercase "d" also counts as D, and
                    ' any value other than D, including H, becomes D.
                    If fila("DH") = "D" Then
                        row("DH") = "H"
                    Else
                        row("DH") = "D"
                    End If
                    dataAsiento.Rows.Add(row)
                Next
            End If

            asiento = New ResultContabilizacion
            asiento.Asientos = dataAsiento

            If dtDiaCon.Rows.Count > 0 Then
                ' ReDim Preserve keeps the existing elements and grows the array by one, so the
                ' target year is appended as the last element.
                ReDim Preserve asiento.VectorEjercicios(asiento.VectorEjercicios.Length)
                asiento.VectorEjercicios(asiento.VectorEjercicios.Length - 1) = data.IDEjercicio
            End If
            Return asiento
        Else
            ' Exit Function returns Nothing here, which AsientoApertura reads as no opening entry
            ' to post.
            Exit Function
        End If
    End Function

    ''' <summary>Elimina un asiento de apertura</summary>
    <Task()> Public Shared Function DeshacerAsientoApertura(ByVal IDEjercicio As String, ByVal services As ServiceProvider) As Boolean

        ' Filtramos la tabla diario por los asientos de apertura
        Dim filtro As New Filter
        filtro.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
        filtro.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.AsientoApertura))
        Dim dt As DataTable = New DiarioContable().Filter(filtro)
        ' Only the NAsiento of the first opening row is used. Every row of the year with that
        ' entry number is then deleted, whatever its IDTipoApunte.
        If dt.Rows.Count > 0 Then

            Dim filtro2 As New Filter
            filtro2.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
            filtro2.Add(New NumberFilterItem("NAsiento", dt.Rows(0)("NAsiento")))

            Return ProcessServer.ExecuteTask(Of DataDeleteWhereFilter, Boolean) _
                                             (AddressOf DiarioContable.DeleteWhereFilter, _
                                              New DataDeleteWhereFilter(IDEjercicio, filtro2), _
                                              services)

        End If

        ' When no opening rows exist there is nothing to delete, and the undo still reports
        ' success.
        Return True
    End Function

    ''' <summary>Elimina el asiento de cierre con todos los asientos relacionados</summary>
    <Task()> Public Shared Function DeshacerAsientoCierre(ByVal IDEjercicio As String, ByVal services As ServiceProvider) As Boolean

        ' Filtramos la tabla diario por los asientos de cierre
        Dim filtro As New Filter
        filtro.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
        filtro.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.AsientoCierre))
        Dim dt As DataTable = New DiarioContable().Filter(filtro)
        ' When closing rows exist, the year is reopened and the closing entry deleted. Both steps
        ' run inside one transaction, committed after the delete.
        If dt.Rows.Count > 0 Then

            ' Reabrir ejercicio
            Dim filtroEjer As New Filter
            filtroEjer.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
            filtroEjer.Add(New BooleanFilterItem("EjercicioCerrado", True))
            ' Only a year whose EjercicioCerrado is True is changed. If the year is already open,
            ' the table stays empty and UpdateTable receives no changed rows.
            Dim dtEjerciciosAReabrir As DataTable = New EjercicioContable().Filter(filtroEjer)
            If dtEjerciciosAReabrir.Rows.Count > 0 Then
                dtEjerciciosAReabrir.Rows(0)("EjercicioCerrado") = False
            End If

            AdminData.BeginTx()

            UpdateTable(dtEjerciciosAReabrir)

            ' Eliminar apuntes
            Dim filtro2 As New Filter
            filtro2.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
            ' As with the opening undo, the first closing row's NAsiento selects every row of that
            ' entry number in the year for deletion.
            filtro2.Add(New NumberFilterItem("NAsiento", dt.Rows(0)("NAsiento")))
            Dim bRes As Boolean = ProcessServer.ExecuteTask(Of DataDeleteWhereFilter, Boolean) _
                                             (AddressOf DiarioContable.DeleteWhereFilter, _
                                              New DataDeleteWhereFilter(IDEjercicio, filtro2), _
                                              services)

            AdminData.CommitTx(True)

            Return bRes
        End If

        Return True
    End Function

    ''' <summary>Elimina un asiento de regularización</summary>
    <Task()> Public Shared Function DeshacerAsientoRegularizacion(ByVal IDEjercicio As String, ByVal services As ServiceProvider) As Boolean

        ' Comprobar si existe el asiento de cierre y si es así no se puede borrar el de regulatización
        Dim bAsiCierre As Boolean = ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf AsientoCierreEnDiario, IDEjercicio, services)
        ' AsientoCierreEnDiario is true when any closing row exists for the year. In that case the
        ' error is raised before any regularization row is looked up.
        If bAsiCierre Then
            ApplicationService.GenerateError("No se puede deshacer el Asiento de Regularización. Debe deshacer el Asiento de Cierre.")
        End If

        ' Filtramos la tabla diario por los asientos de regulatización
        Dim filtro As New Filter
        filtro.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
        filtro.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.AsientoDeRegularizacion))
        Dim dt As DataTable = New DiarioContable().Filter(filtro)
        If dt.Rows.Count > 0 Then

            Dim filtro2 As New Filter
            filtro2.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
            ' The entry number of the first regularization row is used, and the delete targets the
            ' year together with that NAsiento.
            filtro2.Add(New NumberFilterItem("NAsiento", dt.Rows(0)("NAsiento")))

            Return ProcessServer.ExecuteTask(Of DataDeleteWhereFilter, Boolean) _
                                             (AddressOf DiarioContable.DeleteWhereFilter, _
                                              New DataDeleteWhereFilter(IDEjercicio, filtro2), _
                                              services)

        End If

        Return True
    End Function

    ''' <summary>Elimina un asiento de regularización de los grupos 8 y 9</summary>
    <Task()> Public Shared Function DeshacerAsientoRegularizacionGrupo8y9(ByVal IDEjercicio As String, ByVal services As ServiceProvider) As Boolean

        ' Comprobar si existe el asiento de cierre y si es así no se puede borrar el de regulatización
        Dim bAsiCierre As Boolean = ProcessServer.ExecuteTask(Of String, Boolean)(AddressOf AsientoCierreEnDiario, IDEjercicio, services)
        If bAsiCierre Then
            ApplicationService.GenerateError("No se puede deshacer el Asiento de Regularización (Grupos 8 y 9). Debe deshacer el Asiento de Cierre.")
        End If

        ' Filtramos la tabla diario por los asientos de regulatización
        Dim filtro As New Filter
        filtro.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
        filtro.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.AsientoDeRegularizacionDeGrupos8y9))
        Dim dt As DataTable = New DiarioContable().Filter(filtro)
        If dt.Rows.Count > 0 Then

            ' Here the type filter itself is passed to the delete. Every group 8 and 9
            ' regularization row in the year is removed, across all entry numbers, not just one
            ' NAsiento.
            Dim dataDelete As New DataDeleteWhereFilter(IDEjercicio, filtro)
            Return ProcessServer.ExecuteTask(Of DataDeleteWhereFilter, Boolean) _
                                                (AddressOf DiarioContable.DeleteWhereFilter, _
                                                dataDelete, services)

        End If
        Return True
    End Function

    ''' <summary>
    ''' Returns True when the year's journal holds at least one closing-type row. Both
    ''' regularization undo tasks use it as their guard.
    ''' </summary>
    <Task()> Public Shared Function AsientoCierreEnDiario(ByVal IDEjercicio As String, ByVal services As ServiceProvider) As Boolean

        ' Filtramos la tabla diario por los asientos de cierre
        Dim filtro As New Filter
        filtro.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
        filtro.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.AsientoCierre))
        Dim dt As DataTable = New DiarioContable().Filter(filtro)
        Return (dt.Rows.Count > 0)

    End Function


#End Region

    ''' <summary>
    ''' Defines the grid schema for unbalanced entries. The binary RemotingFormat makes the
    ''' DataTable serialize in binary rather than XML when sent through remoting.
    ''' </summary>
    <Task()> Public Shared Function CrearDtDescuadres(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        'Creamos la Datatable para el Grid
        Dim dt As New DataTable
        dt.RemotingFormat = SerializationFormat.Binary
        dt.Columns.Add("Marca", GetType(Boolean))
        dt.Columns.Add("NAsiento", GetType(Integer))
        dt.Columns.Add("AcumDebeA", GetType(Double))
        dt.Columns.Add("AcumHaberA", GetType(Double))
        dt.Columns.Add("DescuadreA", GetType(Double))
        dt.Columns.Add("FechaApunte", GetType(Date))
        dt.Columns.Add("IDTipoApunte", GetType(String))
        Return dt
    End Function

    <Task()> Public Shared Function AsientosDescuadrados(ByVal data As DataAsientosDescuadrados, ByVal services As ServiceProvider) As DataTable

        Dim dtAsientos As DataTable

        Dim fil As New Filter
        fil.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        'Buscamos los asientos que presentan descuadre por fechas
        If data.DescuadrePorFecha Then
            ' DescuadrePorFecha picks the source view. Both views are filtered only by year and
            ' must expose NAsiento, FechaApunte, TotalDebe, TotalHaber and Descuadre for the loop
            ' below.
            dtAsientos = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vNegDescuadreAsientoFecha", fil, Nothing, Nothing, False, False)
        Else
            dtAsientos = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vNegDescuadreAsiento", fil, Nothing, Nothing, False, False)
        End If

        'Creamos la Datatable para el Grid
        Dim dt As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CrearDtDescuadres, Nothing, services)

        Dim valor As Integer

        ' When the view returns Nothing or no rows, the empty grid table is returned as is.
        If Not dtAsientos Is Nothing AndAlso dtAsientos.Rows.Count > 0 Then

            Dim f As New Filter

            ' The outer rows are taken in NAsiento order. For each one, f is rebuilt and composed
            ' into an ADO filter expression so Select can fetch all rows with the same entry
            ' number.
            For Each i As DataRow In dtAsientos.Select(Nothing, "NAsiento")

                f.Clear()
                f.Add(New NumberFilterItem("NAsiento", i("NAsiento")))
                Dim u As String = f.Compose(New AdoFilterComposer)

                For Each j As DataRow In dtAsientos.Select(u, "NAsiento")
                    ' valor holds the last entry number added, which yields one grid row per
                    ' entry. For outer rows 5, 5, 7: the first 5 adds a row, the second 5 is
                    ' skipped because valor is 5, and 7 adds a row. Totals come from the outer
                    ' row, the date from the first inner row.
                    If valor <> j("NAsiento") Then
                        valor = j("NAsiento")

                        Dim Fila As DataRow
                        Fila = dt.NewRow
                        Fila("Marca") = False
                        Fila("NAsiento") = i("NAsiento")
                        Fila("FechaApunte") = j("FechaApunte")
                        Fila("AcumDebeA") = i("TotalDebe")
                        Fila("AcumHaberA") = i("TotalHaber")
                        Fila("DescuadreA") = i("Descuadre")
                        dt.Rows.Add(Fila)
                    End If
                Next

            Next

        End If
        Return dt

    End Function

    ''' <summary>
    ''' This instance wrapper builds a DataCuentaSaldo with the year and a filter on one account. It
    ''' runs the shared CuentaSaldo task with a new ServiceProvider created for this call.
    ''' </summary>
    Public Function CuentaSaldo(ByVal IDEjercicio As String, ByVal IDCContable As String) As DataTable
        Dim serv As New ServiceProvider
        Dim data As New DataCuentaSaldo
        data.IDEjercicio = IDEjercicio
        data.Filtro = New Filter
        data.Filtro.Add(New StringFilterItem("IDCContable", IDCContable))
        Return ProcessServer.ExecuteTask(Of DataCuentaSaldo, DataTable)(AddressOf DiarioContable.CuentaSaldo, data, serv)
    End Function



End Class
