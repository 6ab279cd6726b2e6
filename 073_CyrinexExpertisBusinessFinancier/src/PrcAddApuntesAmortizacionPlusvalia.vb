' Posts the accounting entries for plusvalía amounts on amortizable elements, then updates each
' element whose entry was posted correctly. RegisterTasks sets the order: the run's process id is
' registered as a service, PrcAddApuntes posts the entries,
' TratarElementosContabilizadosCorrectamente goes through the status of each entry, and
' GetResultadoAddApuntes builds the result. For each correct entry, ActualizarPlusvalia reads
' vPlusvaliaContActualizarElemento and overwrites the element's plusvalía figures. It then saves
' an amortization register row and a revaluation snapshot in one update package. Afterwards
' EliminarAsientosGenerados is called with the result's entries, and a commit is requested.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

Public Class PrcAddApuntesAmortizacionPlusvalia
    Inherits Engine.BE.BusinessProcesses.Process(Of DataPrcAddApuntesAmortizacionContable, DataResultadoAddApuntes)

    ''' <summary>
    ''' The order matters because ActualizarPlusvalia reads the ProcessInfoContaPlusvalia that the
    ''' first task registers, and the third task reads a DataResultadoAddApuntes service, so it runs
    ''' after PrcAddApuntes.
    ''' </summary>
    Public Overrides Sub RegisterTasks()

        Me.AddTask(Of DataPrcAddApuntesAmortizacionContable)(AddressOf PrepararInformacionProceso)
        Me.AddProcess(Of PrcAddApuntes)()
        Me.AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        Me.AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)

    End Sub

    ''' <summary>
    ''' Registers the run's IDProcess as a service, so ActualizarPlusvalia can narrow its view query
    ''' to this run.
    ''' </summary>
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesAmortizacionContable, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)
        services.RegisterService(New ProcessInfoContaPlusvalia(data.IDProcess))
    End Sub

    ''' <summary>
    ''' Statuses come from the DataResultadoAddApuntes service, while entry lines come from the data
    ''' argument. A commit is requested after each correct entry, not once at the end.
    ''' </summary>
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        Dim dtResultado As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()

        ' Nothing happens when no statuses were produced, and entries in any state other than
        ' Correcto are skipped.
        If Not IsNothing(dtResultado.Estados) Then
            For Each dr As DataAsientoEstado In dtResultado.Estados.Items.Values
                If dr.Estado = AsientoEstado.Correcto Then

                    Dim fil As New Engine.Filter()

                    fil.Add(New Engine.StringFilterItem("IDEjercicio", dr.IDEjercicio))
                    fil.Add(New Engine.NumberFilterItem("NAsiento", dr.NAsiento))

                    ' The exercise and entry-number filter is turned into an ADO expression string
                    ' so that DataTable.Select can find that entry's lines.
                    Dim strFiltroAsientosCorrectos As String = fil.Compose(New Engine.AdoFilterComposer)
                    Dim drApuntesAsientosContabilizadosCorrectamente() As DataRow

                    drApuntesAsientosContabilizadosCorrectamente = data.Asientos.Apuntes.Select(strFiltroAsientosCorrectos)

                    ' Only the first matching line is read, and its IDConcepto becomes the element
                    ' key in ActualizarPlusvalia. With no matching lines, the entry gets no
                    ' update, no EliminarAsientosGenerados call and no commit.
                    If drApuntesAsientosContabilizadosCorrectamente.Length > 0 Then
                        Dim dtActualizarAmortizacion As New DataActualizarAmortizacion(CStr(drApuntesAsientosContabilizadosCorrectamente(0).Item("IDEjercicio")), CInt(drApuntesAsientosContabilizadosCorrectamente(0).Item("NAsiento")), CDate(drApuntesAsientosContabilizadosCorrectamente(0).Item("FechaApunte")), CStr(drApuntesAsientosContabilizadosCorrectamente(0).Item("IDConcepto")))

                        ProcessServer.ExecuteTask(Of DataActualizarAmortizacion)(AddressOf ActualizarPlusvalia, dtActualizarAmortizacion, services)

                        ' Takes the entry number from the status row and the Asientos collection
                        ' from the result, not from the data argument.
                        Dim dtDataEliminarAsientosGenerados As New ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(drApuntesAsientosContabilizadosCorrectamente(0).Item("IDEjercicio")), dr.NAsiento, dtResultado.Asientos)

                        ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, dtDataEliminarAsientosGenerados, services)
                        'hacer commit de los datos
                        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Looks up the element's view rows, loads the matching ElementoAmortizable rows, and for each
    ''' one replaces its A plusvalía columns with the theoretical values. It then adds a register
    ''' row holding the change in amortized value, plus a revaluation row copying the element's
    ''' figures.
    ''' </summary>
    <Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub ActualizarPlusvalia(ByVal data As DataActualizarAmortizacion, ByVal services As Engine.BE.BusinessProcesses.ServiceProvider)

        Dim pic As ProcessInfoContaPlusvalia = services.GetService(Of ProcessInfoContaPlusvalia)()
        Dim fltActualizarAmortizacion As Filter
        fltActualizarAmortizacion = New Filter

        fltActualizarAmortizacion.Add(New StringFilterItem("IDElemento", data.IDConcepto))

        ' When IDProcess is Guid.Empty, the run filter is not added and every view row for the
        ' element is taken.
        If Not pic.IDProcess.Equals(Guid.Empty) Then
            fltActualizarAmortizacion.Add(New GuidFilterItem("IDProcess", pic.IDProcess))
        End If
        Dim deCorreccion As New Engine.BE.DataEngine
        Dim dtActualizarAmortizacion As DataTable = deCorreccion.Filter("vPlusvaliaContActualizarElemento", fltActualizarAmortizacion)
        If Not IsNothing(dtActualizarAmortizacion) AndAlso dtActualizarAmortizacion.Rows.Count > 0 Then

            ' Starts as an empty array, and each ReDim Preserve to the old Length adds one slot.
            ' For example, three view rows give bounds 0, then 0..1, then 0..2.
            Dim aElementos(-1) As Object

            For Each drElemento As DataRow In dtActualizarAmortizacion.Rows
                ReDim Preserve aElementos(aElementos.Length)
                aElementos(aElementos.Length - 1) = drElemento("IDElemento")
            Next

            Dim boElementos As New Negocio.ElementoAmortizable
            Dim dtElementos As DataTable
            ' A single IN-list query fetches all collected ids, ordered by IdElemento. Repeated
            ' ids in the list simply match the same element.
            dtElementos = boElementos.Filter(New InListFilterItem("IDElemento", aElementos, FilterType.String), "IdElemento")

            If Not IsNothing(dtElementos) AndAlso dtElementos.Rows.Count > 0 Then
                'Inserción Tabla AmortizacionRegistro - Tabla Cabeceras Amortizaciones
                Dim boAmortizacionRegistro As New Negocio.AmortizacionRegistro
                ' AddNew gives empty tables with the business object's schema. The loop adds rows
                ' to them, and they are saved together at the end.
                Dim dtAmortizacionRegistro As DataTable = boAmortizacionRegistro.AddNew()

                'Rellenamos el elemento de revalorización
                Dim boElementoRevalorizacion As New Negocio.ElementoRevalorizacion
                Dim dtElementoRevalorizacion As DataTable = boElementoRevalorizacion.AddNew()


                Dim monedaCache As Business.General.MonedaCache = services.GetService(Of MonedaCache)()
                Dim monedaB As MonedaInfo = monedaCache.MonedaB

                For Each drAmortizacion As DataRow In dtElementos.Rows

                    ' Elements without a view row are left unchanged, and when several view rows
                    ' match, only the first is used.
                    Dim dvCorreccion As New DataView(dtActualizarAmortizacion)
                    dvCorreccion.RowFilter = "IDElemento='" & drAmortizacion("IDElemento") & "'"
                    If dvCorreccion.Count > 0 Then

                        'calculo del Valor Amortizado Plusvalía 1
                        Dim ValorAmortizadoPlusvaliaA As Double = drAmortizacion("ValorAmortizadoPlusvaliaA")

                        ' Null theoretical values count as 0. For example, a theoretical total of
                        ' 1000 and theoretical amortized of 300, with a previous amortized value
                        ' of 250, give a net of 700 here and 50 in the register row.
                        drAmortizacion("ValorTotalPlusvaliaA") = Nz(dvCorreccion(0).Row("ValorTotalPlusvaliaTeoricoA"), 0)
                        drAmortizacion("ValorAmortizadoPlusvaliaA") = Nz(dvCorreccion(0).Row("ValorAmortizadoPlusvaliaTeoricoA"), 0)
                        drAmortizacion("ValorNetoContablePlusvaliaA") = Nz(drAmortizacion("ValorTotalPlusvaliaA"), 0) - Nz(drAmortizacion("ValorAmortizadoPlusvaliaA"), 0)

                        'Inserción AmortizacionRegistro
                        Dim drAmortizacionRegistro As DataRow = dtAmortizacionRegistro.NewRow
                        ' Each new row takes a fresh id from AdminData.GetAutoNumeric.
                        drAmortizacionRegistro("IDAmortizacionRegistro") = AdminData.GetAutoNumeric
                        drAmortizacionRegistro("IdElemento") = dvCorreccion(0).Row("IdElemento")
                        drAmortizacionRegistro("IDGrupoAmortizacion") = drAmortizacion("IDGrupoAmortizacion")
                        ' The register row takes the element's last posting date, month and year,
                        ' and is tied to the posted entry through IDEjercicio and NAsiento.
                        drAmortizacionRegistro("FechaContabilizacion") = drAmortizacion("FechaUltimaContabilizacion")
                        drAmortizacionRegistro("MesContabilizacion") = drAmortizacion("MesUltimoContabilizado")
                        drAmortizacionRegistro("AñoContabilizacion") = drAmortizacion("AñoUltimoContabilizado")
                        drAmortizacionRegistro("ValorAmortizadoPlusvaliaA") = Nz(dvCorreccion(0).Row("ValorAmortizadoPlusvaliaTeoricoA"), 0) - ValorAmortizadoPlusvaliaA
                        drAmortizacionRegistro("IDEjercicio") = data.IDEjercicio
                        drAmortizacionRegistro("NAsiento") = data.NAsiento
                        dtAmortizacionRegistro.Rows.Add(drAmortizacionRegistro)

                        'Insertamos un elemento de revalorizacion con los datos del elemento calculado
                        Dim drElementoRevalorizacion As DataRow = dtElementoRevalorizacion.NewRow

                        drElementoRevalorizacion("IdLineaRevalorizacion") = AdminData.GetAutoNumeric
                        drElementoRevalorizacion("IdElemento") = drAmortizacion("IdElemento")
                        drElementoRevalorizacion("ValorCompraFechaA") = drAmortizacion("ValorTotalRevalElementoA")
                        drElementoRevalorizacion("ValorNetoFechaA") = drAmortizacion("ValorNetoContableElementoA")
                        drElementoRevalorizacion("ValorAmortizadoFechaA") = drAmortizacion("ValorAmortizadoElementoA")
                        drElementoRevalorizacion("ValorResidualFechaA") = drAmortizacion("ValorResidualA")
                        drElementoRevalorizacion("ValorCompraFechaB") = drAmortizacion("ValorTotalRevalElementoB")
                        drElementoRevalorizacion("ValorNetoFechaB") = drAmortizacion("ValorNetoContableElementoB")
                        drElementoRevalorizacion("ValorAmortizadoFechaB") = drAmortizacion("ValorAmortizadoElementoB")
                        drElementoRevalorizacion("ValorResidualFechaB") = drAmortizacion("ValorResidualB")
                        drElementoRevalorizacion("ValorPlusvaliaFechaA") = drAmortizacion("ValorTotalPlusvaliaA")
                        drElementoRevalorizacion("ValorAmortizadoPlusvaliaFechaA") = drAmortizacion("ValorAmortizadoPlusvaliaA")
                        drElementoRevalorizacion("ValorNetoContablePlusvaliaFechaA") = drAmortizacion("ValorNetoContablePlusvaliaA")
                        drElementoRevalorizacion("ValorPlusvaliaFechaB") = drAmortizacion("ValorTotalPlusvaliaB")
                        drElementoRevalorizacion("ValorAmortizadoPlusvaliaFechaB") = drAmortizacion("ValorAmortizadoPlusvaliaB")
                        drElementoRevalorizacion("ValorNetoContablePlusvaliaFechaB") = drAmortizacion("ValorNetoContablePlusvaliaB")
                        drElementoRevalorizacion("MesRevalorizacion") = drAmortizacion("MesUltimoContabilizado")
                        drElementoRevalorizacion("AñoRevalorizacion") = drAmortizacion("AñoUltimoContabilizado")
                        drElementoRevalorizacion("FechaRevalorizacion") = drAmortizacion("FechaUltimaContabilizacion")
                        drElementoRevalorizacion("VidaUtilFecha") = drAmortizacion("VidaContableElemento")
                        drElementoRevalorizacion("DotacionFechaA") = drAmortizacion("DotacionContableElementoA")
                        drElementoRevalorizacion("DotacionFechaB") = drAmortizacion("DotacionContableElementoB")
                        drElementoRevalorizacion("IDTipoAmortizacionFecha") = drAmortizacion("IDCodigoAmortizacionContable")
                        drElementoRevalorizacion("PorcentajeFecha") = drAmortizacion("PorcentajeAnualContable")
                        drElementoRevalorizacion("NFactura") = drAmortizacion("NFactura")
                        ' DataRow column lookup ignores case, so this copies the id just assigned
                        ' to IdLineaRevalorizacion.
                        drElementoRevalorizacion("IDLineaRevalBaja") = drElementoRevalorizacion("IDLineaRevalorizacion")
                        drAmortizacionRegistro("IDEjercicio") = data.IDEjercicio
                        drAmortizacionRegistro("NAsiento") = data.NAsiento
                        dtElementoRevalorizacion.Rows.Add(drElementoRevalorizacion)

                    End If
                Next
                ' The changed element rows and both new tables go into a single
                ' BusinessHelper.UpdatePackage call.
                Dim up As New Engine.BE.UpdatePackage
                up.Add(dtElementos)
                up.Add(dtAmortizacionRegistro)
                up.Add(dtElementoRevalorizacion)
                BusinessHelper.UpdatePackage(up)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Payload passed from TratarElementosContabilizadosCorrectamente to ActualizarPlusvalia. Its
    ''' IDConcepto is used as the IDElemento filter on the view.
    ''' </summary>
    <Serializable()> _
    Public Class DataActualizarAmortizacion

        Public IDEjercicio As String
        Public NAsiento As Integer
        Public FechaApunte As Date
        Public IDConcepto As String

        Public Sub New(ByVal IDEjercicio As String, ByVal NAsiento As Integer, ByVal FechaApunte As Date, ByVal IDConcepto As String)
            Me.IDEjercicio = IDEjercicio
            Me.NAsiento = NAsiento
            Me.IDConcepto = IDConcepto
            Me.FechaApunte = FechaApunte
        End Sub
    End Class

End Class
