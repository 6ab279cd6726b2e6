' Builds accounting entries for the rows of the SimulacionContableFV table that belong to the
' running process, as one ordered chain of tasks. After the initial data task,
' PrepararDatosContabilizar turns each selected row into one or two AsientoCab objects. The
' resulting array goes to the validation task and then to PrcCrearAsientoFV, registered as a
' for-each task, before GetResultado builds the result. Text comparisons in the file ignore case
' because of Option Compare Text.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio

Public Class PrcContabilizacionFV
    Inherits Process(Of DataPrcContabilizacion, ResultContabilizacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacion)(New Task(Of DataPrcContabilizacion)(AddressOf ProcesoContabilizacion.DatosIniciales))
        Me.AddTask(Of DataPrcContabilizacion, AsientoCab())(New Task(Of DataPrcContabilizacion, AsientoCab())(AddressOf PrepararDatosContabilizar))
        Me.AddTask(Of AsientoCab())(New Task(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar))
        Me.AddForEachTask(Of PrcCrearAsientoFV)()
        Me.AddTask(Of Object, ResultContabilizacion)(New Task(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado))
    End Sub

    '**************************************************************************************************************
    'Propósito: Tarea para Preparar si es el primer o segundo nivel
    '---------------------------------------------------------------------------------------------------------------
    '
    '**************************************************************************************************************

    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacion, ByVal services As ServiceProvider) As AsientoCab()
        ' Only rows of the current process with Estado of 1 or more are read.
        Dim fltFechaApunte As New Filter
        fltFechaApunte.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        fltFechaApunte.Add(New NumberFilterItem("Estado", FilterOperator.GreaterThanOrEqual, 1))
        Dim dtSimulacionContableFV As DataTable = New DataEngine().Filter("SimulacionContableFV", fltFechaApunte, Nothing, Nothing, False, False)
        Dim vIDEjercicio As String
        Dim vIDEjercicioTributario As String
        Dim aAsientoCab(-1) As AsientoCab

        Dim pctParam As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim vElementoContabilizar As ElementoContabilizar
        Dim vElementoContabilizarTri As ElementoContabilizar

        Dim fltEjercicio As New Filter
        fltEjercicio.Add(New IsNullFilterItem("IDEjercicio", False))
        ' Rows with a null IDEjercicio are skipped, and sorting by IDEjercicio groups rows of one
        ' year, so the year-change test below fires only at group boundaries.
        Dim drSimulacionContableFV As DataRow() = dtSimulacionContableFV.Select(fltEjercicio.Compose(New AdoFilterComposer), "IDEjercicio")
        For Each drSimulacionContable As DataRow In drSimulacionContableFV
            'Cambio de ejercicio
            If vIDEjercicio <> drSimulacionContable("IDEjercicio") OrElse (pctParam.ContabilidadMultiple AndAlso Length(vIDEjercicioTributario) = 0) Then
                ' The tax year is read on a change of year, or again after it was left empty;
                ' without multiple ledgers it stays empty, so no tax entry is built.
                vIDEjercicio = CStr(drSimulacionContable("IDEjercicio"))

                If pctParam.ContabilidadMultiple Then
                    ' Appending String.Empty turns a DBNull value into an empty string before
                    ' CStr, so a missing tax year does not throw.
                    vIDEjercicioTributario = CStr(drSimulacionContable("IDEjercicioTributario") & String.Empty)
                End If
            End If

            ' A pending row gets no tax entry; clearing the tax year also makes the next row read
            ' it again.
            If drSimulacionContable("Estado") = enumContabilizado.Pendiente Then
                vIDEjercicioTributario = String.Empty
            End If

            ' A historical row gets no main entry; because the year is cleared, the next row fails
            ' the comparison above and reads its year again.
            If drSimulacionContable("Estado") = enumContabilizado.Históricos Then
                vIDEjercicio = String.Empty
            End If

            If Length(vIDEjercicio) > 0 Then
                ' ReDim Preserve grows the array by one slot, e.g. length 2 becomes length 3, and
                ' the new entry goes in index 2.
                ReDim Preserve aAsientoCab(aAsientoCab.Length)
                aAsientoCab(aAsientoCab.Length - 1) = New AsientoCab(vIDEjercicio, CDate(drSimulacionContable("FechaApunte")), enumDiarioTipoApunte.Normal)
                ' Each entry carries exactly one element, linked to its source row through Row.
                vElementoContabilizar = New ElementoContabilizar
                vElementoContabilizar.DescApunte = aAsientoCab(aAsientoCab.Length - 1).DescApunte
                vElementoContabilizar.IDDocumento = CInt(drSimulacionContable("IDDocumento"))
                vElementoContabilizar.NDocumento = CStr(drSimulacionContable("NDocumento") & String.Empty)
                vElementoContabilizar.IDCContable = CStr(drSimulacionContable("Cuenta") & String.Empty)
                vElementoContabilizar.Row = drSimulacionContable
                aAsientoCab(aAsientoCab.Length - 1).Add(vElementoContabilizar)
            End If

            ' With multiple ledgers and a row that is neither pending nor historical, the same row
            ' yields two entries: the main one first, then the tax one.
            If Length(vIDEjercicioTributario) > 0 Then
                ReDim Preserve aAsientoCab(aAsientoCab.Length)
                aAsientoCab(aAsientoCab.Length - 1) = New AsientoCab(vIDEjercicioTributario, CDate(drSimulacionContable("FechaApunte")), enumDiarioTipoApunte.Normal)
                vElementoContabilizarTri = New ElementoContabilizar
                vElementoContabilizarTri.DescApunte = aAsientoCab(aAsientoCab.Length - 1).DescApunte
                vElementoContabilizarTri.IDDocumento = CInt(drSimulacionContable("IDDocumento"))
                vElementoContabilizarTri.NDocumento = CStr(drSimulacionContable("NDocumento") & String.Empty)
                vElementoContabilizarTri.IDCContable = CStr(drSimulacionContable("Cuenta") & String.Empty)
                vElementoContabilizarTri.Row = drSimulacionContable
                aAsientoCab(aAsientoCab.Length - 1).Add(vElementoContabilizarTri)
            End If
        Next

        ' The array is empty when no row qualifies; the next task receives it unchanged.
        Return aAsientoCab
    End Function
End Class
