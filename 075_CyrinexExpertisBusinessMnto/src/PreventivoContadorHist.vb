' Keeps the reading history of preventive-maintenance counters in tbPreventivoContadorHist and
' keeps each parent PreventivoContador row in step with it. Each history row stores UltimaMedida,
' the cumulative reading, and MedidaReseteo, the increment the reading adds; a MedidaReseteo of 0
' marks a reset reading. The entry tasks (IntroducirMedidaContador, ActualizarContador,
' ResetearContador, EliminarUltimaMedida and the delete process) write or remove history rows
' first. They then copy the newest reading and date onto the counter and recompute its Pendiente
' through CalcularPendiente, a least-squares slope over recent increments. Validation problems are
' collected as rows in a table built by CrearErrores and returned to the caller instead of
' stopping the batch.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis

Public Class PreventivoContadorHist
    Inherits BusinessHelper

    ''' <summary>
    ''' Error kinds stored as integers in the Tipo column of the error tables built by CrearErrores
    ''' and filled by ValidarContador and ResetearContador.
    ''' </summary>
    Public Enum eTipoError
        IntervaloFecha = 0
        RepetirFecha = 1
        ImposibleReseteo = 2
        FaltaFecha = 3
        ValorIncorrecto = 4
    End Enum

#Region " Member "

    ''' <summary>
    ''' Entity name passed to the base class; CalcularPendiente also uses it directly as the table
    ''' name for its raw DataEngine query.
    ''' </summary>
    Private Const cnEntidad As String = "tbPreventivoContadorHist"

#End Region

    ''' <summary>
    ''' Binds this business object to the history entity, so Filter, Update and SelOnPrimaryKey on
    ''' instances work against tbPreventivoContadorHist.
    ''' </summary>
    Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Business Rules "
#Region "DeleteProcess"

    ' TAREAS EN LA ELIMINACIÓN
    '
    '     Recalcular los contadores al eliminar medidas intermedias
    '
    '       -> Obtener medidas con Seleccionar
    '
    '       -> Recorrer medidas asignando el valor del último para distinguir el reseteo de la medida 0
    '
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        ' The inherited delete tasks run first; the three tasks below are appended after them, in
        ' this order.
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of System.Data.DataRow)(AddressOf Comunes.DeleteEntityRow)
        deleteProcess.AddTask(Of System.Data.DataRow)(AddressOf Comunes.MarcarComoEliminado)
        ' Registered after the two shared delete tasks, so the counter is rebuilt from the history
        ' as those tasks leave it.
        deleteProcess.AddTask(Of System.Data.DataRow)(AddressOf ActualizarContadores)
    End Sub

    ''' <summary>
    ''' Rebuilds the parent counter after a history row is deleted: it re-reads the counter's
    ''' remaining history, rewrites increments for resetting counters, recomputes Pendiente and
    ''' copies the newest remaining reading onto the counter. A Nothing row, or a counter that can't
    ''' be found, leaves everything untouched.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarContadores(ByVal data As System.Data.DataRow, ByVal services As ServiceProvider)
        If Not data Is Nothing Then
            '
            ' Actualizar valores del contador
            Dim bo As New PreventivoContador
            Dim dtCont As DataTable
            '
            'Recupero nuevamente el histórito apra pasar los datos, datos de la última medida correcta.
            Dim filHist As New Filter
            ' The same filter is reused below for the newest-first re-read, so both reads cover
            ' exactly this counter's history.
            filHist.Add("IDContadorPrev", FilterOperator.Equal, data("IdContadorPrev"))
            ' Ascending date order matters because RecalcularContadorReseteo subtracts each row's
            ' UltimaMedida from the one before it.
            Dim dtHist As DataTable = New PreventivoContadorHist().Filter(filHist, "Fecha ASC")

            dtCont = bo.SelOnPrimaryKey(data("IdContadorPrev"))

            If Not IsNothing(dtCont) AndAlso dtCont.Rows.Count > 0 Then
                ' Only counters flagged Resetear keep increments derived from neighbouring
                ' readings, so only they need the increments rewritten after a reading disappears.
                Dim bResetear As Boolean = CType(dtCont.Rows(0).Item("Resetear"), Boolean)

                '
                '    -> Recorrer medidas asignando el valor del último para distinguir el reseteo de la medida 0
                '
                If bResetear Then
                    ' Must run before CalcularPendiente, which sums MedidaReseteo, so the slope
                    ' uses the rewritten increments.
                    ProcessServer.ExecuteTask(Of DataTable)(AddressOf RecalcularContadorReseteo, dtHist, services)
                End If

                ' Medidas is how many of the newest readings the slope is fitted on; 0 lets
                ' CalcularPendiente use every non-reset reading.
                Dim obj As New DatosCalcPendiente(CType(dtCont.Rows(0).Item("IDContadorPrev"), String), CType(dtCont.Rows(0).Item("Medidas"), Integer))
                dtCont.Rows(0).Item("Pendiente") = ProcessServer.ExecuteTask(Of DatosCalcPendiente, Double)(AddressOf CalcularPendiente, obj, services)

                '
                'Recuperar la última medida correcta.
                '
                dtHist = New PreventivoContadorHist().Filter(filHist, "Fecha DESC")

                ' Newest row first. With no history left, the counter falls back to
                ' DateTime.MinValue and a reading of 0, the same values EliminarUltimaMedida
                ' writes in that case.
                If Not IsNothing(dtHist) AndAlso dtHist.Rows.Count > 0 Then
                    dtCont.Rows(0).Item("Fecha") = dtHist.Rows(0).Item("Fecha")
                    dtCont.Rows(0).Item("UltimaMedida") = dtHist.Rows(0).Item("UltimaMedida")
                Else
                    dtCont.Rows(0).Item("Fecha") = DateTime.MinValue
                    dtCont.Rows(0).Item("UltimaMedida") = 0
                End If


                ' Persists the counter's Fecha, UltimaMedida and Pendiente together in one update.
                bo.Update(dtCont)

            End If

        End If
    End Sub

#End Region
#Region "ValidateProcess"

    ''' <summary>
    ''' Adds the operator check to the inherited validation tasks; history rows without an operator
    ''' are refused.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        ' Tareas heredadas
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarOperario)
    End Sub

    <Task()> Public Shared Sub ValidarOperario(ByVal data As DataRow, ByVal services As ServiceProvider)
        '
        ' Validar Operario          : El operario es obligatorio
        '
        If Length(data.Item("IDOperario")) = 0 Then
            ' Raised through ApplicationService when IDOperario has no length, so the row is never
            ' saved.
            ApplicationService.GenerateError("El operario es un dato obligatorio.")
        End If

    End Sub

#End Region
#Region "UpdateProcess"

    ''' <summary>
    ''' Runs the key assignment before the date truncation, after the inherited update tasks.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        ' Fills the key only when the caller left it empty; ResetearContador relies on this
        ' because it never sets IDHistoricoContador itself.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarFecha)

    End Sub

    ''' <summary>
    ''' Only newly added rows with an empty IDHistoricoContador get a fresh auto-number; modified
    ''' rows and rows with a key already set keep theirs.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data.Item("IdHistoricoContador")) = 0 Then
                data.Item("IdHistoricoContador") = AdminData.GetAutoNumeric()
            End If
        End If
    End Sub
    <Task()> Public Shared Sub AsignarFecha(ByVal data As DataRow, ByVal services As ServiceProvider)
        '
        'Para que no se le asigne hora se le quita a la fecha que nos viene, el parámetro FechaTrabajo ya está con fecha a 0.
        '
        If Length(data.Item("Fecha")) > 0 Then
            ' Drops the time part, so a value at 14:30 is stored as midnight of the same day.
            ' Readings are therefore compared by calendar day, and several readings on one day
            ' share the same Fecha.
            data.Item("Fecha") = CDate(data.Item("Fecha")).Date
        End If
    End Sub

#End Region

#End Region

#Region " Public Shared "

    ''' <summary>
    ''' Input for CalcularPendiente: the counter's ID and how many of its newest readings to fit.
    ''' When NumMedidas is 0, the task writes the number of rows it actually used back into this
    ''' object.
    ''' </summary>
    <Serializable()> Public Class DatosCalcPendiente
        Public IDContador As String
        Public NumMedidas As Integer
        Public Sub New()
        End Sub
        Public Sub New(ByVal IDContador As String, ByVal NumMedidas As Integer)
            Me.IDContador = IDContador
            Me.NumMedidas = NumMedidas
        End Sub
    End Class


    ''' <summary>
    ''' Rewrites each row's MedidaReseteo as its UltimaMedida minus the previous row's UltimaMedida,
    ''' then saves the table. The first row, rows following a cumulative value of 0, and reset rows
    ''' (MedidaReseteo 0) keep their value. Example with UltimaMedida 100, 150, 150 (reset,
    ''' MedidaReseteo 0), 190: the rows end with 100 unchanged, 50, 0 and 40. Both callers pass the
    ''' counter's history filtered with Fecha ASC.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularContadorReseteo(ByVal data As DataTable, ByVal services As ServiceProvider)
        '
        'Hay que crear un reseteo al final del recorrido y eliminar si alguna tiene el valor 0 porque quiere decir que es la medida de un reseteo.
        Dim dSum As Double = 0

        For Each dr As DataRow In data.Select
            ' A previous cumulative value of 0 gives no base to subtract from, so the row is left
            ' as it is.
            If dSum <> 0 Then
                ' A MedidaReseteo of 0 identifies a reset reading; it is never turned into a
                ' difference.
                If dr("MedidaReseteo") <> 0 Then
                    dr("MedidaReseteo") = dr("UltimaMedida") - dSum
                End If
            End If
            ' The base is updated for every row, including reset rows, so the reading after a
            ' reset is measured from the reset row's UltimaMedida.
            dSum = CDbl(dr("UltimaMedida"))
        Next

        Dim bo As New PreventivoContadorHist
        ' Saves the rewritten rows through this class's update tasks.
        bo.Update(data)

    End Sub


    ''' <summary>
    ''' Fits a least-squares line through the counter's readings, with x as whole days since
    ''' DateTime.MinValue and y as the running total of MedidaReseteo from oldest to newest, and
    ''' returns its slope in units per day. Example: readings 10 days apart with increments 100, 50
    ''' and 50 give y = 100, 150, 200 and a slope of 5. With fewer than two readings, or all of them
    ''' on the same day, the result is 0.
    ''' </summary>
    <Task()> Public Shared Function CalcularPendiente(ByVal data As DatosCalcPendiente, ByVal services As ServiceProvider) As Double
        '
        '   Recuperar la tabla de las n últimas medidas del Contador
        '
        'Algoritmo para calcular la tendencia. REcta de regresión lineal simple.
        ' a = (n*Sum(xy) - Sum(x)*Sum(y)) / (n * Sum(x*x) - Sum(x)^2) 
        ' El número que nos interesa será la pendiente a que es el número de KMS y que se llamará en el campo PendienteHist.
        '
        Dim n As Short
        ' sumXc is the running total of increments that serves as y; it starts at 0 because Double
        ' locals default to 0.
        Dim sumXc, sumXY, sumX, sumY, sumXX As Double
        sumXY = 0 : sumY = 0 : sumX = 0 : sumXX = 0 : n = 0

        '
        ' Recuperar los datos establecidos por la tabla a utilizar. Se recupera la última y la anterior.
        '

        Dim strTop As String
        ' The TOP clause is placed in front of the column list, so the query returns only the
        ' NumMedidas newest rows; without it every matching row is returned.
        If data.NumMedidas > 0 Then
            strTop = "TOP " & data.NumMedidas & " Fecha , MedidaReseteo, IDHistoricoContador "
        Else
            strTop = "Fecha , MedidaReseteo, IDHistoricoContador "
        End If
        '
        'La condición ./. que aparece para que no recupere la primera medica de un reseteo.
        Dim filHist As New Filter
        filHist.Add("IDContadorPrev", FilterOperator.Equal, data.IDContador)
        ' Reset readings (MedidaReseteo 0) are excluded, so they add neither a point nor an
        ' increment to the fit.
        filHist.Add("MedidaReseteo", FilterOperator.NotEqual, 0)
        ' Newest first, so TOP keeps the latest readings; IDHistoricoContador breaks ties between
        ' readings on the same day.
        Dim tbHist As DataTable = New BE.DataEngine().Filter(cnEntidad, filHist, strTop, "Fecha DESC, IDHistoricoContador DESC")

        '
        'Si es necesario los últimos datos se resturarán las n últimas medidas.
        '
        If data.NumMedidas = 0 AndAlso Not tbHist Is Nothing AndAlso tbHist.Rows.Count > 0 Then
            ' Writes the real number of readings back into the caller's object when all of them
            ' were requested.
            data.NumMedidas = tbHist.Rows.Count
        End If

        '
        ' Sumar todas las columnas para calcular la pendiente
        '
        Dim dr As DataRow
        Dim dif As Double
        ' Re-sorts the rows oldest first so the running total grows in time order.
        Dim ListDr As DataRow() = tbHist.Select(Nothing, "Fecha ASC, IDHistoricoContador ASC")
        For Each dr In ListDr
            '
            '  x*x               y*y             x*y                  x                        y
            '
            dif = DateDiff(DateInterval.Day, DateTime.MinValue, CDate(dr("Fecha")))
            sumXc += dr("MedidaReseteo")
            sumXX += dif ^ 2
            ' Each point contributes its x times the running total, not times its own increment.
            sumXY += dif * sumXc
            sumX += dif
            sumY += sumXc
            n += CShort(1)
        Next
        '
        ' Calcular Pendiente y redondear
        '
        If n > 1 Then
            ' The denominator is n·Σx² − (Σx)², which is 0 only when every x is equal, that is
            ' when all readings fall on one day.
            If (n * sumXX - sumX ^ 2) <> 0 Then
                ' Slope a = (n·Σxy − Σx·Σy) / (n·Σx² − (Σx)²).
                Return (n * sumXY - sumY * sumX) / (n * sumXX - sumX ^ 2)
            Else
                Return 0
            End If
        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' Records one reading for each row of data.Dt after a work order, using the rows'
    ''' IDContadorPrev and Medida. It writes a history row dated today for the current user's
    ''' operator, then updates the counter's UltimaMedida, Fecha and Pendiente. It returns False
    ''' only when Dt is Nothing or empty; rows whose counter can't be found are skipped and the
    ''' result is still True.
    ''' </summary>
    <Task()> Public Shared Function IntroducirMedidaContador(ByVal data As DatosIntMedidaContador, ByVal services As ServiceProvider) As Boolean
        '
        'Procedimiento para introducir las medidas de un contador tras finalizar un trabajo realizado a máquina.
        '
        If Not data.Dt Is Nothing AndAlso data.Dt.Rows.Count > 0 Then
            ' The operator is resolved once, from the current user, and stamped on every history
            ' row this call creates.
            Dim IDOperario As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing, services)
            Dim valor As Integer
            Dim boContador As New PreventivoContador
            Dim boContadorHist As New PreventivoContadorHist()
            ' A single history table collects the new rows; Update is called on it after each row
            ' is added.
            Dim dt As DataTable = boContadorHist.AddNew()
            Dim dr As DataRow

            For Each dr In data.Dt.Select()
                Dim dtContador As DataTable = boContador.SelOnPrimaryKey(dr.Item("IDContadorPrev"))
                If Not dtContador Is Nothing AndAlso dtContador.Rows.Count > 0 Then
                    ' A null Resetear flag counts as False.
                    Dim bResetear As Boolean = CType(Nz(dtContador.Rows(0).Item("Resetear"), False), Boolean)
                    If bResetear Then
                        ' Takes the history row with the highest IDHistoricoContador, not the
                        ' latest date, as the base for a resetting counter.
                        Dim dtHistContador As DataTable = boContadorHist.Filter(New FilterItem("IDContadorPrev", FilterOperator.Equal, dr.Item("IDContadorPrev"), FilterType.Number), "IDHistoricoContador DESC")
                        If Not IsNothing(dtHistContador) AndAlso dtHistContador.Rows.Count > 0 Then
                            valor = CType(dtHistContador.Rows(0).Item("UltimaMedida"), Integer)
                        Else
                            valor = 0
                        End If
                    Else
                        ' Non-resetting counters use a base of 0, so both stored values equal the
                        ' entered Medida.
                        valor = 0
                    End If
                    Dim drContHist As DataRow = dt.NewRow
                    drContHist.Item("IDHistoricoContador") = AdminData.GetAutoNumeric
                    drContHist.Item("IDContadorPrev") = dtContador.Rows(0).Item("IDContadorPrev")
                    '
                    'Con este if establecemos si lo que está marcadno es un reseteo o una medida normal. No habría reseteo si estuviese marcada la medida.
                    '
                    bResetear = CType(Nz(dtContador.Rows(0).Item("Resetear"), False), Boolean)
                    If bResetear Then
                        ' For a resetting counter the entry is an increment: with a base of 500
                        ' and Medida 30, the row stores UltimaMedida 530 and MedidaReseteo 30.
                        drContHist.Item("UltimaMedida") = Nz(dr.Item("Medida"), 0) + valor
                        drContHist.Item("MedidaReseteo") = Nz(dr.Item("Medida"), 0)
                    Else
                        ' For other counters the entry is already cumulative, and with a base of 0
                        ' MedidaReseteo equals it too.
                        drContHist.Item("UltimaMedida") = Nz(dr.Item("Medida"), 0)
                        drContHist.Item("MedidaReseteo") = Nz(dr.Item("Medida"), 0) - valor
                    End If
                    drContHist.Item("IDOperario") = IDOperario
                    drContHist.Item("Fecha") = Today.Date
                    drContHist.Item("IDOT") = data.IDOT
                    drContHist.Item("NROT") = data.NROT

                    '
                    '    Referencia Activo. Se obtienen aquí en vez de en el método Valores por defecto porque si se duplica o se crea registros de forma
                    '    masiva el método no se aplica.
                    '
                    Dim datHist As New DatosHistContAlq
                    ' Asset fields are filled on the row before it joins the table, so they are
                    ' saved with the row.
                    datHist.DrRowHistorico = drContHist
                    datHist.IDContador = CStr(drContHist.Item("IDContadorPrev"))
                    datHist.IDOT = data.IDOT
                    ProcessServer.ExecuteTask(Of DatosHistContAlq)(AddressOf HistoricoContadorAlquileres, datHist, services)

                    dt.Rows.Add(drContHist)

                    boContadorHist.Update(dt)


                    ' The counter takes the entered Medida as its UltimaMedida and today as its
                    ' date.
                    dtContador.Rows(0).Item("UltimaMedida") = Nz(dr.Item("Medida"), 0)

                    dtContador.Rows(0).Item("Fecha") = Today
                    Dim obj As New DatosCalcPendiente(CType(dtContador.Rows(0).Item("IDContadorPrev"), String), CType(dtContador.Rows(0).Item("Medidas"), Integer))
                    ' Computed after the history row is saved, so the new reading is part of the
                    ' fit.
                    dtContador.Rows(0).Item("Pendiente") = ProcessServer.ExecuteTask(Of Object, Double)(AddressOf CalcularPendiente, obj, services)

                    boContador.Update(dtContador)

                End If

            Next

            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Input for IntroducirMedidaContador: Dt holds one row per reading with IDContadorPrev and
    ''' Medida. IDOT and NROT are copied onto every history row, and IDOT is also used to find the
    ''' asset.
    ''' </summary>
    <Serializable()> Public Class DatosIntMedidaContador
        Public Dt As DataTable
        Public IDOT As Integer
        Public NROT As String
    End Class

    ''' <summary>
    ''' Takes the pending readings of process IDProcess, either from note-linked views
    ''' (ActualizaAlbaran) or from vCTLCIContMedida, and checks each against the counter's history.
    ''' Each accepted reading becomes a history row; resetting counters then get their increments
    ''' rewritten, and the counter row is refreshed. Rejected readings produce rows in the returned
    ''' error table instead of history rows.
    ''' </summary>
    <Task()> Public Shared Function ActualizarContador(ByVal data As DatosActuaContador, ByVal services As ServiceProvider) As DataTable
        '
        'Aprovechando el lenguaje mediador, buscaremos en el histórico del contador (con la Medida) el contador con el operario correspondiente y el tipo de trabajo.
        '
        Dim ValorAnterior As Double
        Dim ValorPosterior As Double
        Dim FechaPosterior As Date
        Dim dtHistoricoContador As DataTable
        Dim dtLecturaMarcas As DataTable
        Dim drContHist As DataRow
        Dim dtContadorHist As DataTable
        Dim Hecho As Boolean

        Dim bo As New Business.General.Parametro
        Dim boContador As New PreventivoContador
        Dim boContadorHist As New PreventivoContadorHist()
        Dim dt As DataTable
        Dim QueFechaCojo As Date
        Dim sIDLineaAlbaran As Integer
        Dim sIDLineaAlbaranRetorno As Integer
        Dim valor As Integer
        Dim iValorAnterior As Integer
        Dim bRetorno As Boolean

        Dim fil As New Filter
        Dim filContadorHist As New Filter
        Dim strTipoAlbaranRetorno As String
        Dim strFiltro As String
        Dim strError As String = String.Empty

        '
        ' Crear la tabla de errores para mostrarlos al final
        '    
        Dim dtErrores As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CrearErrores, Nothing, services)

        If data.ActualizaAlbaran Then
            strTipoAlbaranRetorno = bo.TipoAlbaranRetornoAlquiler
            Dim strTipoAlbaranDeposito As String = bo.TipoAlbaranDeDeposito
            Dim strConsult As New DatosConsContAlb
            strConsult.IDProcess = data.IDProcess
            strConsult.AlbaranRetorno = strTipoAlbaranRetorno
            strConsult.AlbaranDeposito = strTipoAlbaranDeposito
            ' The composed filter text is kept in strFiltro because LeerLineaAlbaranMarcas reuses
            ' it as a RowFilter on the same rows.
            strFiltro = ProcessServer.ExecuteTask(Of DatosConsContAlb, Filter)(AddressOf ConstruirFiltroContadoresAlbaranes, strConsult, services).Compose(New AdoFilterComposer)
            '
            '    Obtener los contadores pendientes de actualizar
            '

            dtLecturaMarcas = New BE.DataEngine().Filter("vAlquilerCILecturaContadorMarcas", "*", strFiltro)
            ' Without pending note readings dt stays Nothing, and the method returns the empty
            ' error table.
            If Not dtLecturaMarcas Is Nothing AndAlso dtLecturaMarcas.Rows.Count > 0 Then
                ' The ClaveMarca values of all pending readings are OR-ed together, so any one of
                ' them selects a row of the view.
                Dim filLineaAlbaranMarcas As New Filter(FilterUnionOperator.Or)
                For Each drLineaMarcas As DataRow In dtLecturaMarcas.Select()
                    filLineaAlbaranMarcas.Add("ClaveMarca", drLineaMarcas("ClaveMarca"))
                Next
                If Not filLineaAlbaranMarcas Is Nothing AndAlso filLineaAlbaranMarcas.Count > 0 Then
                    ' The process filter is added alongside the ClaveMarca group before querying
                    ' vCTLContMedidaAlbaranes.
                    fil.Add("IDProcess", FilterOperator.Equal, data.IDProcess)
                    '
                    ' 2   : Filtro del ConstruirFiltroContadoresAlbaranes
                    ' 2.1 : Filtro con los datos de la clave de la marca
                    '
                    fil.Add(filLineaAlbaranMarcas)

                    '
                    ' Almanecer en un datatable los valores de los que vamos a recuperar los cambios
                    '
                    dt = New BE.DataEngine().Filter("vCTLContMedidaAlbaranes", fil)
                End If
            End If
        Else
            ' Without notes, the readings come straight from vCTLCIContMedida for the process.
            fil.Add("IDProcess", FilterOperator.Equal, data.IDProcess)
            dt = New BE.DataEngine().Filter("vCTLCIContMedida", fil)
        End If
        fil.Clear()

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            dtContadorHist = boContadorHist.AddNew
            ' Sorting by IDContadorPrev keeps each counter's readings together, which the strError
            ' check further down relies on.
            For Each dr As DataRow In dt.Select("", "IDContadorPrev")
                ' Per-reading state is reset here; FechaPosterior defaults to today when neither a
                ' note line nor CantidadMarcaFecha2 supplies a date.
                Hecho = False
                bRetorno = False
                sIDLineaAlbaran = 0
                sIDLineaAlbaranRetorno = 0
                FechaPosterior = Date.Today
                filContadorHist = New Filter
                filContadorHist.Add("IDContadorPrev", FilterOperator.Equal, dr.Item("IDContadorPrev"))
                ' Newest first: RecuperarValoresAnteriorPosterior treats row 0 as the latest
                ' reading.
                dtHistoricoContador = boContadorHist.Filter(filContadorHist, "Fecha DESC,IDHistoricoContador DESC")

                If Not dtHistoricoContador Is Nothing AndAlso dtHistoricoContador.Rows.Count > 0 Then
                    ' The ValorAnterior, ValorPosterior and FechaPosterior values passed in are
                    ' cleared by RecuperarValoresAnteriorPosterior before use. Only the reading
                    ' row, the history and the error table influence the check.
                    Dim obj As New DatosValidarContador(dtErrores)
                    obj.DrContador = dr
                    obj.DtHistoricoContador = dtHistoricoContador
                    obj.ValorAnterior = ValorAnterior
                    obj.ValorPosterior = ValorPosterior
                    obj.FechaPosterior = QueFechaCojo
                    ' When Hecho is False, ValidarContador has already added an error row, and no
                    ' history row or counter update follows.
                    Hecho = ProcessServer.ExecuteTask(Of DatosValidarContador, Boolean)(AddressOf ValidarContador, obj, services)
                    If Hecho Then
                        If Not dtHistoricoContador Is Nothing Then
                            If dtHistoricoContador.Rows.Count > 0 Then
                                iValorAnterior = CInt(ValorAnterior)
                            Else
                                iValorAnterior = 0
                            End If
                            ' When readings come from vCTLCIContMedida, dtLecturaMarcas is
                            ' Nothing, so this returns at once and leaves the date and line IDs as
                            ' they are.
                            LeerLineaAlbaranMarcas(dtLecturaMarcas, strFiltro, strTipoAlbaranRetorno, dr, FechaPosterior, bRetorno, sIDLineaAlbaran, sIDLineaAlbaranRetorno)
                            drContHist = dtContadorHist.NewRow
                            drContHist.Item("IDHistoricoContador") = AdminData.GetAutoNumeric
                            drContHist.Item("IDContadorPrev") = dr.Item("IDContadorPrev")
                            drContHist.Item("UltimaMedida") = Nz(dr.Item("CantidadMarca1"), 0)
                            ' Resetting counters store the reading minus iValorAnterior as the
                            ' increment; for other counters the increment is the reading itself.
                            ' For resetting counters, RecalcularContadorReseteo below rewrites the
                            ' increments again.
                            If CType(dr.Item("Resetear"), Boolean) Then
                                valor = CInt(Nz(dr.Item("CantidadMarca1"), 0) - iValorAnterior)
                            Else
                                valor = CInt(Nz(dr.Item("CantidadMarca1"), 0))
                            End If
                            drContHist.Item("MedidaReseteo") = valor
                            drContHist.Item("IDOperario") = data.IDOperario
                            If data.ActualizaAlbaran Then
                                drContHist.Item("IDLineaAlbaran") = sIDLineaAlbaran
                                If bRetorno Then
                                    drContHist.Item("IDLineaAlbaranRetorno") = sIDLineaAlbaranRetorno
                                End If
                            Else
                                If Not IsDBNull(dr.Item("CantidadMarcaFecha2")) Then
                                    ' Adds the current time of day to the reading's date;
                                    ' DateValue below keeps only the date part when it is stored.
                                    FechaPosterior = CType(dr.Item("CantidadMarcaFecha2"), Date).AddHours(Now.Hour).AddMinutes(Now.Minute).AddSeconds(Now.Second)
                                End If
                            End If
                            ' DateValue(CStr(...)) goes through a string in the current culture
                            ' and keeps only the calendar date.
                            drContHist.Item("Fecha") = DateValue(CStr(FechaPosterior))

                        End If
                        dtContadorHist.Rows.Add(drContHist)
                        boContadorHist.Update(dtContadorHist)
                        '
                        'Si es un reseteo hay que recalcular las medidas posteriores en el caso de que existan.
                        '
                        If CType(dr.Item("Resetear"), Boolean) Then
                            ' After a reset-type reading is saved, the full history is reloaded
                            ' oldest first so that it and every later reading get correct
                            ' increments.
                            filContadorHist.Clear()
                            filContadorHist.Add("IDContadorPrev", FilterOperator.Equal, dr.Item("IDContadorPrev"))
                            dtHistoricoContador = boContadorHist.Filter(filContadorHist, "Fecha ASC")
                            '
                            'Hay que recalcular los valores posteriores en el caso de que existieran.
                            '
                            ProcessServer.ExecuteTask(Of DataTable)(AddressOf RecalcularContadorReseteo, dtHistoricoContador, services)
                        End If

                    End If
                Else
                    ' A counter with no history takes its first reading without validation, with
                    ' MedidaReseteo equal to the reading.
                    Hecho = True
                    'Preventivo
                    drContHist = dtContadorHist.NewRow
                    drContHist.Item("IDHistoricoContador") = AdminData.GetAutoNumeric
                    drContHist.Item("IDContadorPrev") = dr.Item("IDContadorPrev")
                    drContHist.Item("UltimaMedida") = Nz(dr.Item("CantidadMarca1"), 0)
                    drContHist.Item("MedidaReseteo") = Nz(dr.Item("CantidadMarca1"), 0)
                    drContHist.Item("IDOperario") = data.IDOperario

                    If data.ActualizaAlbaran Then
                        LeerLineaAlbaranMarcas(dtLecturaMarcas, strFiltro, strTipoAlbaranRetorno, dr, FechaPosterior, bRetorno, sIDLineaAlbaran, sIDLineaAlbaranRetorno)
                        drContHist.Item("IDLineaAlbaran") = sIDLineaAlbaran
                        If bRetorno Then
                            drContHist.Item("IDLineaAlbaranRetorno") = sIDLineaAlbaranRetorno
                        End If
                    Else
                        If Not IsDBNull(dr.Item("CantidadMarcaFecha2")) Then
                            FechaPosterior = CType(dr.Item("CantidadMarcaFecha2"), Date).AddHours(Now.Hour).AddMinutes(Now.Minute).AddSeconds(Now.Second)
                        End If
                    End If
                    drContHist.Item("Fecha") = DateValue(CStr(FechaPosterior))
                    dtContadorHist.Rows.Add(drContHist)
                    boContadorHist.Update(dtContadorHist)
                End If
                '
                ' Actualizar los valores del Contador
                '      Dado que sólo nos interesa la última. Al recorrer si es la misma no hacemos nada.
                '
                If Hecho AndAlso dr.Item("IDContadorPrev") <> strError Then
                    strError = CStr(dr.Item("IDContadorPrev"))
                    Dim row As DataRow = boContador.GetItemRow(dr.Item("IDContadorPrev"))
                    row.Item("UltimaMedida") = Nz(dr.Item("CantidadMarca1"), 0)
                    row.Item("Fecha") = DateValue(CStr(FechaPosterior))
                    Dim obj As New DatosCalcPendiente(CType(dr.Item("IDContadorPrev"), String), CType(dr.Item("Medidas"), Integer))
                    ' Computed after this reading's history row is saved, so the new reading is
                    ' part of the slope.
                    row.Item("Pendiente") = ProcessServer.ExecuteTask(Of Object, Double)(AddressOf CalcularPendiente, obj, services)
                    boContador.Update(row.Table)
                End If
            Next
        End If

        Return dtErrores
    End Function

    ''' <summary>
    ''' Return notes are matched through IDLineaAlbaranDeposito and other notes through IDLineaAlbaran.
    ''' The matched line supplies the reading date and the line IDs stored on the history row; with no
    ''' read notes or no matching line they keep their values.
    ''' </summary>
    Private Shared Sub LeerLineaAlbaranMarcas(ByVal dtLecturaMarcas As DataTable, ByVal strFiltro As String, ByVal strTipoAlbaranRetorno As String, ByVal dr As DataRow, _
                                              ByRef FechaPosterior As Date, ByRef bRetorno As Boolean, ByRef sIDLineaAlbaran As Integer, ByRef sIDLineaAlbaranRetorno As Integer)
        ' With no read note rows, the ByRef values keep whatever the caller already set.
        If dtLecturaMarcas Is Nothing OrElse dtLecturaMarcas.Rows.Count = 0 Then Exit Sub
        Dim drLinea As DataView
        ' The note type of the first row decides the matching column for the whole table.
        If AreEquals(dtLecturaMarcas.Rows(0).Item("IDTipoAlbaran"), strTipoAlbaranRetorno) Then
            drLinea = dtLecturaMarcas.DefaultView
            ' Setting RowFilter on DefaultView changes the shared default view of dtLecturaMarcas,
            ' and the filter stays in place after this call; a null line ID is matched as 0.
            drLinea.RowFilter = strFiltro & " and  IDLineaAlbaranDeposito=" & Nz(dr.Item("IDLineaAlbaranDeposito"), 0)
        Else
            drLinea = dtLecturaMarcas.DefaultView
            drLinea.RowFilter = strFiltro & " and  IDLineaAlbaran=" & Nz(dr.Item("IDLineaAlbaran"), 0)
        End If
        If drLinea.Count > 0 Then
            FechaPosterior = CType(drLinea(0).Row.Item("CantidadMarcaFecha2"), Date)
            If dtLecturaMarcas.Rows(0).Item("IDTipoAlbaran") = strTipoAlbaranRetorno Then
                bRetorno = True
                ' For a return note, the note's own line goes to IDLineaAlbaranRetorno and its
                ' deposit line becomes IDLineaAlbaran.
                sIDLineaAlbaranRetorno = CInt(drLinea(0).Row.Item("IDLineaAlbaran"))
                sIDLineaAlbaran = CInt(drLinea(0).Row.Item("IDLineaAlbaranDeposito"))
            Else
                sIDLineaAlbaran = CInt(drLinea(0).Row.Item("IDLineaAlbaran"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Input for ActualizarContador; ActualizaAlbaran picks the note-linked views and the storage
    ''' of line IDs on history rows.
    ''' </summary>
    <Serializable()> Public Class DatosActuaContador
        Public IDProcess As String
        Public IDOperario As String
        Public ActualizaAlbaran As Boolean
        Public Sub New()
        End Sub
        Public Sub New(ByVal IDProcess As String, ByVal IDOperario As String, ByVal ActualizaAlbaran As Boolean)
            Me.IDProcess = IDProcess
            Me.IDOperario = IDOperario
            Me.ActualizaAlbaran = ActualizaAlbaran
        End Sub
    End Class
    ''' <summary>
    ''' Input for ConstruirFiltroContadoresAlbaranes: the process and the return and deposit note
    ''' type codes from the parameters.
    ''' </summary>
    <Serializable()> Public Class DatosConsContAlb
        Public IDProcess As String
        Public AlbaranRetorno As String
        Public AlbaranDeposito As String
    End Class
    ''' <summary>
    ''' Builds the filter for pending note readings: the process, plus an OR group. The group
    ''' matches rows that don't need a billing article, rows with no return line, return-type rows
    ''' with no return line that need billing, and deposit-type rows with no sending line that need
    ''' billing.
    ''' </summary>
    <Task()> Public Shared Function ConstruirFiltroContadoresAlbaranes(ByVal data As DatosConsContAlb, ByVal services As ServiceProvider) As Filter
        Dim fil As New Filter
        fil.Add(New StringFilterItem("IDProcess", data.IDProcess))

        Dim filAlbaranRetorno As New Filter
        filAlbaranRetorno.Add(New StringFilterItem("IDTipoAlbaran", data.AlbaranRetorno))
        filAlbaranRetorno.Add(New IsNullFilterItem("IDLineaAlbaranRetorno"))
        filAlbaranRetorno.Add(New BooleanFilterItem("NecesitaArtFacturacion", True))
        Dim filAlbaranDeposito As New Filter
        filAlbaranDeposito.Add(New StringFilterItem("IDTipoAlbaran", data.AlbaranDeposito))
        filAlbaranDeposito.Add(New IsNullFilterItem("IDLineaAlbaranEnvío"))
        filAlbaranDeposito.Add(New BooleanFilterItem("NecesitaArtFacturacion", True))
        Dim filContMedidas As New Filter(FilterUnionOperator.Or)
        filContMedidas.Add(New BooleanFilterItem("NecesitaArtFacturacion", False))
        filContMedidas.Add(New IsNullFilterItem("IDLineaAlbaranRetorno"))
        filContMedidas.Add(filAlbaranRetorno)
        filContMedidas.Add(filAlbaranDeposito)

        fil.Add(filContMedidas)
        Return fil
    End Function

    <Serializable()> Public Class DatosHistContAlq
        Public DrRowHistorico As DataRow
        Public IDContador As String
        Public IDOT As Integer
    End Class

    ''' <summary>
    ''' When a work order is given, finds its IDActivo and the ActivoContador link between that
    ''' asset and the counter. It copies IDActivo and IDActivoContador onto the history row before
    ''' the row is saved. With IDOT 0, no asset or no link, the row is left unchanged.
    ''' </summary>
    <Task()> Public Shared Sub HistoricoContadorAlquileres(ByVal data As DatosHistContAlq, ByVal services As ServiceProvider)
        '
        'El IDActivo sólo se añadir´si se quiere realizar la ficha en este momento.
        '
        Dim IDActivo As String = String.Empty
        If data.IDOT > 0 Then
            Dim dt As DataTable = New MntoOT().Filter(New FilterItem("IDOT", FilterOperator.Equal, data.IDOT))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                IDActivo = CType(dt.Rows(0).Item("IDActivo"), String)
            End If
        End If
        If Length(IDActivo) > 0 Then
            Dim fil As New Filter
            fil.Add(New StringFilterItem("IDContadorPrev", data.IDContador))
            fil.Add(New StringFilterItem("IDActivo", IDActivo))
            Dim dt As DataTable = New ActivoContador().Filter(fil)
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' The column position in the history row's table is checked before writing each
                ' field.
                If data.DrRowHistorico.Table.Columns.IndexOf("IDActivo") > 0 Then
                    data.DrRowHistorico.Item("IDActivo") = dt.Rows(0).Item("IDActivo")
                End If
                If data.DrRowHistorico.Table.Columns.IndexOf("IDActivoContador") > 0 Then
                    data.DrRowHistorico.Item("IDActivoContador") = dt.Rows(0).Item("IDActivoContador")
                End If
            End If
        End If
    End Sub

    <Serializable()> Public Class DatosElimUltMedida
        Public IDProcess As String
        Public ActAlbaran As Boolean
        Public Sub New()
        End Sub
        Public Sub New(ByVal IDProcess As String, ByVal ActAlbaran As Boolean)
            Me.IDProcess = IDProcess
            Me.ActAlbaran = ActAlbaran
        End Sub
    End Class

    ''' <summary>
    ''' For each reading of the process, deletes the history row it produced and then resets the
    ''' counter from the newest remaining reading. With no remaining history, the counter goes back
    ''' to 0 and DateTime.MinValue.
    ''' </summary>
    <Task()> Public Shared Sub EliminarUltimaMedida(ByVal data As DatosElimUltMedida, ByVal services As ServiceProvider)
        Dim boContador As New PreventivoContador
        Dim boContadorHist As New PreventivoContadorHist()
        Dim dtContador As DataTable
        Dim strTabla As String = "vCTLCIContMedida"
        Dim dr, drContador As DataRow
        Dim dtHistoricoContador As DataTable
        Dim fil As Filter
        Dim filContadorHist As Filter
        Dim dtEliminar As DataTable

        If data.ActAlbaran Then
            strTabla = "vCTLContMedidaAlbaranes"
        End If
        dtContador = New BE.DataEngine().Filter(strTabla, New StringFilterItem("IDProcess", data.IDProcess))
        For Each dr In dtContador.Select
            dtHistoricoContador = Nothing
            fil = New Filter
            fil.Add(New StringFilterItem("IDContadorPrev", dr.Item("IDContadorPrev")))
            ' In note mode the history row is found by the note line: return lines through
            ' IDLineaAlbaranRetorno, other lines through IDLineaAlbaran.
            If data.ActAlbaran Then
                filContadorHist = New Filter
                If Length(dr.Item("IdLineaAlbaranDeposito")) > 0 Then
                    filContadorHist.Add(fil)
                    filContadorHist.Add(New NumberFilterItem("IDLineaAlbaranRetorno", dr.Item("IDLineaAlbaran")))
                    dtHistoricoContador = boContadorHist.Filter(filContadorHist)
                ElseIf CBool(dr.Item("IDLineaAlbaran")) Then
                    filContadorHist.Add(fil)
                    filContadorHist.Add(New NumberFilterItem("IDLineaAlbaran", dr.Item("IDLineaAlbaran")))
                    dtHistoricoContador = boContadorHist.Filter(filContadorHist, "Fecha DESC,IDHistoricoContador DESC")
                End If
            Else
                ' Without notes, the newest history row of the counter is the one removed.
                dtHistoricoContador = boContadorHist.Filter(fil, "Fecha DESC,IDHistoricoContador DESC")
            End If
            If Not dtHistoricoContador Is Nothing AndAlso dtHistoricoContador.Rows.Count > 0 Then
                ' The row is reloaded by primary key and deleted through this business object,
                ' whose RegisterDeleteTasks adds ActualizarContadores.
                dtEliminar = boContadorHist.SelOnPrimaryKey(dtHistoricoContador.Rows(0).Item("IDHistoricoContador"))
                boContadorHist.Delete(dtEliminar)
            End If

            '
            'Actualizar los valores del Contador
            '
            dtHistoricoContador = boContadorHist.Filter(fil, "Fecha DESC,IDHistoricoContador DESC")
            ' The counter is refreshed again here from the newest remaining history row, after the
            ' delete.
            drContador = boContador.GetItemRow(dr.Item("IDContadorPrev"))
            If Not dtHistoricoContador Is Nothing AndAlso dtHistoricoContador.Rows.Count > 0 Then
                drContador.Item("UltimaMedida") = dtHistoricoContador.Rows(0).Item("UltimaMedida")
                drContador.Item("Fecha") = dtHistoricoContador.Rows(0).Item("Fecha")
                Dim obj As New DatosCalcPendiente(CType(dr.Item("IDContadorPrev"), String), CType(dr.Item("Medidas"), Integer))
                drContador.Item("Pendiente") = ProcessServer.ExecuteTask(Of DatosCalcPendiente, Double)(AddressOf CalcularPendiente, obj, services)
            Else
                ' No history left: reading, date and slope go back to their empty values.
                drContador.Item("UltimaMedida") = 0
                drContador.Item("Fecha") = Date.MinValue
                drContador.Item("Pendiente") = 0
            End If
            boContador.Update(drContador.Table)
        Next
    End Sub

    <Serializable()> Public Class DatosResetearContador
        Public IDProcess As String
        Public IDOperario As String
    End Class

    ''' <summary>
    ''' For each counter of the process with Resetear set, adds a reset row dated today
    ''' (MedidaReseteo 0, UltimaMedida = the view's Valor) and updates the counter. This only
    ''' happens when its newest reading is older than today; otherwise an ImposibleReseteo error row
    ''' is added. Counters with no history get neither a reset nor an error.
    ''' </summary>
    <Task()> Public Shared Function ResetearContador(ByVal data As DatosResetearContador, ByVal services As ServiceProvider) As DataTable
        Dim fil As New Filter
        Dim filContHist As New Filter
        Dim filtro As New Filter
        Dim boContador As New PreventivoContador
        Dim boContadorHist As New PreventivoContadorHist()
        Dim drContadorHist, drError As DataRow
        Dim dtContador, dtContadorHist, dtError As DataTable

        filtro.Add(New BooleanFilterItem("Resetear", True))
        dtError = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CrearErrores, Nothing, services)

        fil.Add("IDProcess", FilterOperator.Equal, data.IDProcess)
        dtContador = New BE.DataEngine().Filter("vCTLCIContMedida", fil)
        Dim dr As DataRow
        ' The Resetear condition is composed to text and applied in memory with DataTable.Select.
        For Each dr In dtContador.Select(filtro.Compose(New AdoFilterComposer))
            filContHist.Clear()
            filContHist.Add("IDContadorPrev", dr.Item("IDContadorPrev"))
            dtContadorHist = boContadorHist.Filter(filContHist, "Fecha DESC")

            If Not dtContadorHist Is Nothing AndAlso dtContadorHist.Rows.Count > 0 Then
                ' Only the calendar dates are compared, so a reading already dated today blocks
                ' the reset.
                If CDate(dtContadorHist.Rows(0).Item("Fecha")).Date < Today.Date Then
                    ' IDHistoricoContador is left empty; AsignarClavePrimaria fills it when the
                    ' table is updated.
                    drContadorHist = dtContadorHist.NewRow
                    drContadorHist.Item("IDContadorPrev") = dr.Item("IdContadorPrev")
                    drContadorHist.Item("IDOperario") = data.IDOperario
                    drContadorHist.Item("UltimaMedida") = dr.Item("Valor")
                    ' A MedidaReseteo of 0 marks this as a reset: CalcularPendiente excludes it,
                    ' and RecalcularContadorReseteo never rewrites it.
                    drContadorHist.Item("MedidaReseteo") = 0
                    drContadorHist.Item("Fecha") = Date.Today
                    '
                    ' Actualizar Contador en resetear. Se actualiza por si no tiene medida en el histórico
                    '
                    dr.Item("UltimaMedida") = dr.Item("Valor")
                    dr.Item("Fecha") = Date.Today
                    Dim obj As New DatosCalcPendiente(CType(dr.Item("IDContadorPrev"), String), CType(dr.Item("Medidas"), Integer))
                    ' Computed before the reset row is saved; the result is the same either way
                    ' because CalcularPendiente filters out reset rows.
                    dr.Item("Pendiente") = ProcessServer.ExecuteTask(Of DatosCalcPendiente, Double)(AddressOf CalcularPendiente, obj, services)
                    dtContadorHist.Rows.Add(drContadorHist)
                    boContadorHist.Update(dtContadorHist)

                Else
                    drError = dtError.NewRow
                    drError.Item("Contador") = dr.Item("IDContadorPrev")
                    drError.Item("Tipo") = eTipoError.ImposibleReseteo
                    drError.Item("MsgError") = "No es posible realizar el Reseteo. Existen Medidas en el Histórico posteriores/iguales a la fecha actual. Los reseteos se realizan a fecha actual."
                    dtError.Rows.Add(drError)
                End If
            End If
        Next
        boContador.Update(dtContador)

        Return dtError

    End Function

    <Serializable()> Public Class DatosRecupValorUltMedida
        Public IDContador As String
        Public Valor As Integer
        Public Fecha As Date
    End Class

    ''' <summary>
    ''' Returns the newest reading's cumulative value and date in data. With no history Valor is 0
    ''' and Fecha is left as it was.
    ''' </summary>
    <Task()> Public Shared Sub RecuperarValorUltimaMedida(ByVal data As DatosRecupValorUltMedida, ByVal services As ServiceProvider)

        data.Valor = 0
        Dim boContadorHist As New PreventivoContadorHist
        Dim dtValorUltMedida As DataTable = boContadorHist.Filter(New FilterItem("IDContadorPrev", FilterOperator.Equal, data.IDContador, FilterType.Number), "Fecha DESC, IDHistoricoContador DESC")
        If Not dtValorUltMedida Is Nothing AndAlso dtValorUltMedida.Rows.Count > 0 Then
            data.Valor = CType(dtValorUltMedida.Rows(0).Item("UltimaMedida"), Integer)
            data.Fecha = CType(dtValorUltMedida.Rows(0).Item("Fecha"), Date)
        End If

    End Sub

    ''' <summary>
    ''' Input for ValidarContador: the reading row, the counter's history sorted newest first, and
    ''' the shared error table that receives the errors.
    ''' </summary>
    <Serializable()> Public Class DatosValidarContador
        Public DrContador As DataRow
        Public DtHistoricoContador As DataTable
        Public ValorAnterior As Double
        Public ValorPosterior As Double
        Public FechaPosterior As Date
        Public dtErrores As DataTable
        Public Sub New(ByVal tablaErrores As DataTable)
            dtErrores = tablaErrores
        End Sub
    End Class

    ''' <summary>
    ''' Returns False and appends one error row when the reading has no date, or when a resetting
    ''' counter's value doesn't fit between its neighbouring history readings. Non-resetting
    ''' counters with a date always pass.
    ''' </summary>
    <Task()> Public Shared Function ValidarContador(ByVal data As DatosValidarContador, ByVal services As ServiceProvider) As Boolean
        Dim Hecho As Boolean = True
        Dim ReseteoAnterior, ReseteoPosterior As Boolean
        Dim FechaAnterior As Date
        Dim TieneFechaAnterior, TieneFechaPosterior As Boolean
        Dim drError As DataRow
        Dim dtError As DataTable = New DataTable
        Dim strMsgError As String
        Dim obj As DatosRecupValAntPost


        If Length(data.DrContador.Item("CantidadMarcaFecha2")) = 0 Then
            Hecho = False
            strMsgError = "Debe introducir la fecha del contador. Contador " & Quoted(CStr(data.DrContador.Item("IDContadorPrev"))) & "."
            drError = data.dtErrores.NewRow
            drError.Item("Contador") = data.DrContador.Item("IDContadorPrev")
            drError.Item("Tipo") = eTipoError.FaltaFecha
            drError.Item("MsgError") = strMsgError
            data.dtErrores.Rows.Add(drError)
        Else
            obj = New DatosRecupValAntPost
            obj.DrContador = data.DrContador
            obj.DtHistoricoContador = data.DtHistoricoContador
            obj.ValorAnterior = data.ValorAnterior
            obj.ValorPosterior = data.ValorPosterior
            obj.FechaAnterior = FechaAnterior
            obj.FechaPosterior = data.FechaPosterior
            obj.ReseteoAnterior = ReseteoAnterior
            obj.ReseteoPosterior = ReseteoPosterior
            obj.TieneFechaAnterior = TieneFechaAnterior
            obj.TieneFechaPosterior = TieneFechaPosterior
            ' Finds the nearest earlier and later history readings relative to the reading's date.
            ProcessServer.ExecuteTask(Of DatosRecupValAntPost)(AddressOf RecuperarValoresAnteriorPosterior, obj, services)

            If CBool(data.DrContador.Item("Resetear")) Then
                ' Only an earlier reading exists: the value must be above it. With a previous 500,
                ' a value of 500 is rejected and 501 passes.
                If obj.ValorAnterior <> 0 AndAlso obj.ValorPosterior = 0 And Not obj.TieneFechaPosterior Then
                    If data.DrContador.Item("CantidadMarca1") <= obj.ValorAnterior Then
                        Hecho = False
                        strMsgError = "Valor incorrecto. Debe introducir un valor que esté dentro del margen permitido."
                        drError = data.dtErrores.NewRow
                        drError.Item("Contador") = obj.DrContador.Item("IDContadorPrev")
                        drError.Item("Tipo") = eTipoError.ValorIncorrecto
                        drError.Item("MsgError") = strMsgError
                        data.dtErrores.Rows.Add(drError)
                        Return Hecho

                    End If
                ElseIf obj.ValorPosterior <> 0 AndAlso obj.ValorAnterior = 0 AndAlso Not obj.TieneFechaAnterior Then
                    If data.DrContador("CantidadMarca1") >= obj.ValorPosterior AndAlso Not obj.ReseteoPosterior Then
                        Hecho = False
                        strMsgError = "Valor incorrecto. Debe introducir un valor que esté dentro del margen permitido."
                        drError = data.dtErrores.NewRow
                        drError.Item("Contador") = obj.DrContador.Item("IDContadorPrev")
                        drError.Item("Tipo") = eTipoError.ValorIncorrecto
                        drError.Item("MsgError") = strMsgError
                        data.dtErrores.Rows.Add(drError)
                        Return Hecho
                    End If
                ElseIf obj.ValorAnterior <> 0 And obj.ValorPosterior <> 0 Then
                    If Length(obj.DrContador.Item("CantidadMarcaFecha2")) > 0 AndAlso obj.DrContador.Item("CantidadMarcaFecha2") < obj.FechaPosterior AndAlso obj.DrContador.Item("CantidadMarcaFecha2") > obj.FechaAnterior Then

                        If Nz(obj.DrContador.Item("CantidadMarca1"), 0) >= obj.ValorPosterior OrElse Nz(obj.DrContador.Item("CantidadMarca1"), 0) <= obj.ValorAnterior Then
                            If Nz(obj.DrContador.Item("CantidadMarca1"), 0) <= obj.ValorAnterior OrElse (Nz(obj.DrContador.Item("CantidadMarca1"), 0) > obj.ValorAnterior AndAlso Not obj.ReseteoPosterior) Then
                                Hecho = False
                                strMsgError = "Valor incorrecto. Debe introducir un valor que esté dentro del margen permitido."
                                drError = data.dtErrores.NewRow
                                drError.Item("Contador") = obj.DrContador.Item("IDContadorPrev")
                                drError.Item("Tipo") = eTipoError.ValorIncorrecto
                                drError.Item("MsgError") = strMsgError
                                data.dtErrores.Rows.Add(drError)
                                Return Hecho
                            End If
                        End If
                    ElseIf Length(obj.DrContador.Item("CantidadMarcaFecha2")) > 0 Then
                        Hecho = False
                        strMsgError = "Valor incorrecto. Debe introducir un valor que esté dentro del margen permitido. Compruebe la Fecha y la Medida introducida."
                        drError = data.dtErrores.NewRow
                        drError.Item("Contador") = obj.DrContador.Item("IDContadorPrev")
                        drError.Item("Tipo") = eTipoError.ValorIncorrecto
                        drError.Item("MsgError") = strMsgError
                        data.dtErrores.Rows.Add(drError)
                        Return Hecho
                    End If
                End If
            End If
            Hecho = True
        End If
        Return Hecho

    End Function

    <Serializable()> Public Class DatosExisteMedidaContEnFecha
        Public Contador As String
        Public Fecha As Date
        Public IDLineaAlbaranRetorno As Integer
        Public Sub New()

        End Sub
        Public Sub New(ByVal IDContador As String, ByVal Fecha As Date, ByVal IDLineaAlbaranRetorno As Integer)
            Contador = IDContador
            Me.Fecha = Fecha
            Me.IDLineaAlbaranRetorno = IDLineaAlbaranRetorno
        End Sub
    End Class

    ''' <summary>
    ''' True when any history row of the counter, limited to the return line when
    ''' IDLineaAlbaranRetorno is nonzero, falls on the same calendar day as Fecha. Every row is
    ''' scanned, without stopping at the first match.
    ''' </summary>
    <Task()> Public Shared Function ExisteMedidaContadorEnFecha(ByVal data As DatosExisteMedidaContEnFecha, ByVal services As ServiceProvider) As Boolean

        Dim bretorno As Boolean = False
        Dim dt As DataTable
        Dim fil As New Filter

        fil.Add(New StringFilterItem("IDContadorPrev", data.Contador))
        If data.IDLineaAlbaranRetorno <> 0 Then
            fil.Add(New NumberFilterItem("IDLineaAlbaranRetorno", data.IDLineaAlbaranRetorno))
        End If
        dt = New PreventivoContadorHist().Filter(fil)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In dt.Select
                If DateValue(CStr(data.Fecha)) = DateValue(CStr(dr.Item("Fecha"))) Then
                    bretorno = True
                End If
            Next
        End If
        Return bretorno
    End Function
    ''' <summary>
    ''' Returns the IDs of the given counters that already have a reading on their row's Fecha, one
    ''' entry per matching row, so a counter can appear more than once. The array is Nothing when
    ''' nothing matches.
    ''' </summary>
    <Task()> Public Shared Function ExistenMedidasContadoresEnFecha(ByVal DtContadores As DataTable, ByVal services As ServiceProvider) As String()
        Dim IdContadorconFecha() As String
        If Not IsNothing(DtContadores) AndAlso DtContadores.Rows.Count > 0 Then
            Dim dr As DataRow
            Dim itotalReg As Integer
            Dim obj As DatosExisteMedidaContEnFecha
            For Each dr In DtContadores.Select
                obj = New DatosExisteMedidaContEnFecha
                obj.Contador = CStr(dr.Item("IDContadorPrev"))
                obj.Fecha = CDate(dr.Item("Fecha"))
                If ProcessServer.ExecuteTask(Of DatosExisteMedidaContEnFecha, Boolean)(AddressOf ExisteMedidaContadorEnFecha, obj, services) Then
                    ' The array grows by one element for each match.
                    ReDim Preserve IdContadorconFecha(itotalReg)
                    IdContadorconFecha(itotalReg) = CStr(dr.Item("IDContadorPrev"))
                    itotalReg += 1
                End If
            Next
        End If
        Return IdContadorconFecha
    End Function

    <Serializable()> Public Class DatosRecupValAntPost
        Public DrContador As DataRow
        Public DtHistoricoContador As DataTable
        Public ValorAnterior, ValorPosterior As Double
        Public FechaAnterior, FechaPosterior As Date
        Public ReseteoAnterior, ReseteoPosterior, TieneFechaAnterior, TieneFechaPosterior As Boolean
    End Class

    ''' <summary>
    ''' Finds the history readings just before and just after the reading's date in
    ''' DtHistoricoContador, which must be non-empty and sorted Fecha DESC. The reading date gets
    ''' the current time of day, and stored dates are midnight, so a same-day history row counts as
    ''' earlier. Walking newest to oldest, each later row overwrites the later values, leaving the
    ''' nearest one, and the first earlier row ends the walk.
    ''' </summary>
    <Task()> Public Shared Sub RecuperarValoresAnteriorPosterior(ByVal data As DatosRecupValAntPost, ByVal services As ServiceProvider)
        Dim bUsarHist As Boolean
        Dim FechaCont As Date = Date.Now
        data.ValorAnterior = 0
        data.ValorPosterior = 0
        ' Assigning Nothing to a Date gives DateTime.MinValue.
        data.FechaAnterior = Nothing
        data.FechaPosterior = Nothing
        data.TieneFechaAnterior = False
        data.TieneFechaPosterior = False
        data.ReseteoAnterior = False
        data.ReseteoPosterior = False
        If Not IsDBNull(data.DrContador("CantidadMarcaFecha2")) Then
            Dim qw As Date = CType(data.DrContador("CantidadMarcaFecha2"), Date)
            FechaCont = qw.AddHours(Now.Hour).AddMinutes(Now.Minute).AddSeconds(Now.Second)
        End If

        ' A reading after the newest history row has only an earlier neighbour, and no later one.
        If FechaCont > CType(data.DtHistoricoContador.Rows(0).Item("Fecha"), Date) Then
            data.ValorAnterior = CDbl(data.DtHistoricoContador.Rows(0).Item("UltimaMedida"))
            data.FechaAnterior = CType(data.DtHistoricoContador.Rows(0).Item("Fecha"), Date)
            data.TieneFechaAnterior = True
            ' A MedidaReseteo of 0 marks the neighbour as a reset reading.
            data.ReseteoAnterior = CBool(IIf(data.DtHistoricoContador.Rows(0).Item("MedidaReseteo") = 0, True, False))
            data.ValorPosterior = 0
            bUsarHist = True
        Else
            Dim dr As DataRow
            For Each dr In data.DtHistoricoContador.Select
                If FechaCont > CType(dr.Item("Fecha"), Date) Then
                    bUsarHist = True
                    data.ValorAnterior = CDbl(dr.Item("UltimaMedida"))
                    data.ReseteoAnterior = CBool(IIf(dr.Item("MedidaReseteo") = 0, True, False))
                    data.FechaAnterior = CType(dr.Item("Fecha"), Date)
                    data.TieneFechaAnterior = True
                    Exit For
                End If
                ' A row exactly equal to FechaCont counts as neither earlier nor later.
                If FechaCont < CType(dr.Item("Fecha"), Date) Then
                    data.ValorPosterior = CDbl(dr.Item("UltimaMedida"))
                    data.ReseteoPosterior = CBool(IIf(dr.Item("MedidaReseteo") = 0, True, False))
                    data.FechaPosterior = CType(dr.Item("Fecha"), Date)
                    data.TieneFechaPosterior = True
                End If
            Next
        End If
        ' When no earlier row was found, the earlier fields are cleared explicitly.
        If Not bUsarHist Then
            data.ValorAnterior = 0
            data.ReseteoAnterior = False
            data.TieneFechaAnterior = False
            data.FechaAnterior = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Builds the empty error table with columns Contador, Tipo (an eTipoError value stored as
    ''' Integer) and MsgError; the data argument is ignored.
    ''' </summary>
    <Task()> Public Shared Function CrearErrores(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dtError As New DataTable
        dtError.Columns.Add("Contador", GetType(String))
        dtError.Columns.Add("Tipo", GetType(Integer))
        dtError.Columns.Add("MsgError", GetType(String))
        Return dtError
    End Function

#End Region

End Class
