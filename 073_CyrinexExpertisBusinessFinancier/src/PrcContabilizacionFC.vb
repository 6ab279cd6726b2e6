' Posts invoice accounting simulations for one process. The registered tasks load the initial
' data, turn pending simulation rows into journal headers, check there is something to post,
' create each entry through PrcCrearAsientoFC and then build the result. The array from
' PrepararDatosContabilizar feeds both the check and the per-entry loop. Text comparison makes the
' exercise-change test case-insensitive.
Option Compare Text

Imports cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports cyrinex.Expertis.Business.BusinessEnum

Public Class PrcContabilizacionFC
    Inherits Process(Of DataPrcContabilizacion, ResultContabilizacion)

    ''' <summary>
    ''' The generic task types chain each step's output into the next, so the order of these calls
    ''' must be kept.
    ''' </summary>
    Public Overrides Sub RegisterTasks()

        MyBase.AddTask(Of DataPrcContabilizacion)(AddressOf ProcesoContabilizacion.DatosIniciales)
        MyBase.AddTask(Of DataPrcContabilizacion, AsientoCab())(AddressOf PrepararDatosContabilizar)

        MyBase.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)


        MyBase.AddForEachTask(Of PrcCrearAsientoFC)()

        MyBase.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)

    End Sub
    ''' <summary>
    ''' Builds one header per row and per year. With multiple accounting and a tax year, a row
    ''' yields two headers, so 3 pending rows of one exercise give 6 headers. Each header carries
    ''' one element pointing back to its source row.
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacion, ByVal services As ServiceProvider) As AsientoCab()
        Dim ejercicioPos As String
        Dim ejercicioPosTrbt As String

        Dim f As New Filter
        f.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        ' Only pending rows of this process are loaded.
        f.Add(New NumberFilterItem("Estado", FilterOperator.Equal, CType(enumContabilizado.Pendiente, Integer)))
        Dim dtFc As DataTable

        dtFc = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("SimulacionContableFC", f)

        Dim ParamContabilizacion As ParametroContabilizacion _
        = services.GetService(Of ParametroContabilizacion)()

        Dim asiento As AsientoCab
        Dim arrayAsiento(-1) As AsientoCab
        Dim elemento As ElementoContabilizar
        Dim elementoBalance As ElementoContabilizar
        Dim filtroEjercicio As New Filter
        filtroEjercicio.Add(New IsNullFilterItem("IDEjercicio", False))
        ' Rows without an exercise are skipped. Sorting by exercise means the year values are
        ' reloaded only when the group changes.
        For Each dr As DataRow In dtFc.Select(filtroEjercicio.Compose(New AdoFilterComposer), "IDEjercicio")

            ' ejercicioPos starts as Nothing, which compares unequal to any non-empty exercise, so
            ' the first row always loads its years.
            If ejercicioPos <> dr("IDEjercicio") Then
                ejercicioPos = CStr(dr("IDEjercicio"))
                If ParamContabilizacion.ContabilidadMultiple Then
                    ' Appending String.Empty turns a null tax year into an empty string, which
                    ' suppresses the second header.
                    ejercicioPosTrbt = CStr(dr("IDEjercicioTributario") & String.Empty)
                End If
            End If

            If dr("Estado") = enumContabilizado.Parcial Then
                ejercicioPosTrbt = String.Empty
            End If

            If dr("Estado") = enumContabilizado.Complementario Then
                ejercicioPos = String.Empty
            End If


            If Length(ejercicioPos) > 0 Then
                ' Grows the array by one slot, and the new header is stored in the last position.
                ReDim Preserve arrayAsiento(arrayAsiento.Length)
                asiento = New AsientoCab(ejercicioPos, CDate(dr("FechaApunte")), enumDiarioTipoApunte.Liquidacion)

                elemento = New ElementoContabilizar()
                elemento.DescApunte = asiento.DescApunte
                elemento.IDDocumento = dr("IDDocumento")
                elemento.NDocumento = dr("NDocumento") & String.Empty
                elemento.IDCContable = dr("Cuenta") & String.Empty
                elemento.Row = dr
                arrayAsiento(arrayAsiento.Length - 1) = asiento
                asiento.Add(elemento)
            End If

            If Length(ejercicioPosTrbt) > 0 Then
                ReDim Preserve arrayAsiento(arrayAsiento.Length)
                asiento = New AsientoCab(ejercicioPosTrbt, CDate(dr("FechaApunte")), enumDiarioTipoApunte.Liquidacion)
                arrayAsiento(arrayAsiento.Length - 1) = asiento
                elementoBalance = New ElementoContabilizar()
                elementoBalance.DescApunte = asiento.DescApunte
                elementoBalance.IDDocumento = dr("IDDocumento")
                elementoBalance.NDocumento = dr("NDocumento") & String.Empty
                elementoBalance.IDCContable = dr("Cuenta") & String.Empty
                elementoBalance.Row = dr
                asiento.Add(elementoBalance)
            End If

        Next

        Return arrayAsiento
    End Function

End Class
