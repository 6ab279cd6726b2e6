' Two processes post the "Varios" lines kept in ObraVariosControl. PrcContabilizacionVarios reads
' the pending simulated lines of a run and builds journal headers from them, either one per line
' or a single grouped one. It then hands each header to PrcCrearAsientoVarios, and when multiple
' accounting is on it adds matching headers for the tax-book year after the accounting ones.
' PrcAddApuntesVarios opens a transaction, runs PrcAddApuntes inside it, and for each entry
' reported with state -1 marks its source lines as posted, calls EliminarAsientosGenerados and
' commits. The ProcessInfoContabilizacion registered by the first task is read later in
' ActualizarVariosObra, so the task order must be kept.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General.Comunes
Imports System.Linq

Public Class PrcAddApuntesVarios
    Inherits Process(Of DataPrcAddApuntesSituacion, DataResultadoAddApuntes)

    ''' <summary>
    ''' The preparation task must run first: it registers the posting info and opens the transaction
    ''' that the later tasks use and commit.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcAddApuntesSituacion)(AddressOf PrepararInformacionProceso)
        AddProcess(Of PrcAddApuntes)()
        AddTask(Of DataResultadoAddApuntes)(AddressOf TratarElementosContabilizadosCorrectamente)
        AddTask(Of Object, DataResultadoAddApuntes)(AddressOf ProcesoAddApuntes.GetResultadoAddApuntes)
    End Sub

    <Task()> Public Shared Sub PrepararInformacionProceso(ByVal data As DataPrcAddApuntesSituacion, ByVal services As ServiceProvider)
        ' A null NuevaSituacion becomes -1, and ActualizarVariosObra only writes Pagado for values
        ' of zero or more, so -1 leaves that column untouched.
        Dim NuevaSituacion As Integer = CType(Nz(data.NuevaSituacion, -1), Integer)
        services.RegisterService(New ProcessInfoContabilizacion(NuevaSituacion))

        ' The transaction begun here stays open across PrcAddApuntes and is committed below, once
        ' for each entry that gets handled.
        ProcessServer.ExecuteTask(Of Object)(AddressOf BeginTransaction, Nothing, services)
    End Sub

    <Task()> Public Shared Sub TratarElementosContabilizadosCorrectamente(ByVal data As DataResultadoAddApuntes, ByVal services As ServiceProvider)
        ' The result is read from the service provider, while the apuntes table still comes from
        ' the data parameter.
        Dim Resultado As DataResultadoAddApuntes = services.GetService(Of DataResultadoAddApuntes)()
        ' With no states there is nothing to handle, so no line is updated and nothing is
        ' committed here.
        If Resultado.Estados Is Nothing Then Return
        For Each est As DataAsientoEstado In Resultado.Estados.Items().Values
            If est.Estado = -1 Then
                Dim filt As New Filter
                filt.Add(New StringFilterItem("IDEjercicio", est.IDEjercicio))
                filt.Add(New NumberFilterItem("NAsiento", est.NAsiento))
                ' The filter is composed as ADO syntax so that DataTable.Select can find the
                ' apuntes of this one entry.
                Dim Filtro As String = filt.Compose(New AdoFilterComposer)
                Dim rows As DataRow() = data.Asientos.Apuntes.Select(Filtro)
                If rows.Length > 0 Then
                    ' The array grows by one slot for each row with a non-empty IDDocumento. For
                    ' example, three rows with one null IDDocumento give an array of two IDs.
                    Dim IDDocumentos As Integer() = New Integer(-1) {}
                    For Each row As DataRow In rows
                        If Length(row("IDDocumento")) > 0 Then
                            ReDim Preserve IDDocumentos(IDDocumentos.Length)
                            IDDocumentos(IDDocumentos.Length - 1) = CType(row("IDDocumento"), Integer)
                        End If
                    Next
                    Dim d As New DataActualizarVariosObra(IDDocumentos, est.IDEjercicio)
                    ProcessServer.ExecuteTask(Of DataActualizarVariosObra)(AddressOf ActualizarVariosObra, d, services)
                    ' The year comes from the first matched row, which the filter above makes
                    ' equal to est.IDEjercicio.
                    Dim dEliminar As New ProcesoAddApuntes.DataEliminarAsientosGenerados(CStr(rows(0)("IDEjercicio")), est.NAsiento, Resultado.Asientos)
                    ProcessServer.ExecuteTask(Of ProcesoAddApuntes.DataEliminarAsientosGenerados)(AddressOf ProcesoAddApuntes.EliminarAsientosGenerados, dEliminar, services)
                    ProcessServer.ExecuteTask(Of Boolean)(AddressOf CommitTransaction, True, services)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Loads the ObraVariosControl lines whose IDs are given, works out each line's posting state,
    ''' year, date and optional Pagado value, and saves them all in one package.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarVariosObra(ByVal data As DataActualizarVariosObra,
                                                    ByVal services As ServiceProvider)

        Dim cache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        ' The IDs are copied into an Object array, which is what the InListFilterItem below
        ' receives; an empty input gives an empty array.
        Dim IDLineaVarios(data.IDLineaVarios.Length - 1) As Object
        data.IDLineaVarios.CopyTo(IDLineaVarios, 0)
        Dim helper As BusinessHelper

        Dim info As ProcessInfoContabilizacion
        info = services.GetService(Of ProcessInfoContabilizacion)()
        Dim cont As ContabilizacionesDobles = services.GetService(Of ContabilizacionesDobles)()

        Dim parametros As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()

        Dim fil As New Filter()
        fil.Add(New InListFilterItem("IDLineaVariosControl", IDLineaVarios))
        helper = BusinessHelper.CreateBusinessObject("ObraVariosControl")
        Dim dtLineasVarios As DataTable = helper.Filter(fil)
        For Each dr As DataRow In dtLineasVarios.Rows
            ' Only lines not yet fully posted are updated; lines that are already posted go to the
            ' check in the Else branch.
            If dr("Contabilizado") <> enumContabilizado.CorrectamenteContabilizado Then
                Dim Data2 As New DataValidarEstado(CType(dr("IDLineaVariosControl"), Integer), enumDiarioTipoApunte.Varios)
                ' The stored state is replaced with the value ValidarEstado returns for this line.
                dr("Contabilizado") = ProcessServer.ExecuteTask(Of DataValidarEstado, Integer)(AddressOf ValidarEstado, Data2, services)
                If parametros.ContabilidadMultiple = True Then
                    ' Registering the line in ContabilizacionesDobles lets the pass for the other
                    ' book meet it again without raising the "already posted" error below.
                    If dr("Contabilizado") = enumContabilizado.CorrectamenteContabilizado Then
                        cont.AddElement(dr("IDLineaVariosControl"), enumDiarioTipoApunte.Varios)
                    End If

                    Dim efiscalInfo As EjercicioContableInfo = cache.GetEntity(data.IDEjercicio)

                    ' For a tax year, the line gets the first accounting year that points to it
                    ' through IDEjercicioTributario; if none is found, IDEjercicio is left as it
                    ' was.
                    If efiscalInfo.EjercicioTributario = False Then
                        dr("IDEjercicio") = data.IDEjercicio
                    ElseIf efiscalInfo.EjercicioTributario = True Then

                        Dim dt As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", data.IDEjercicio), , "TOP 1 IDEjercicio")

                        If dt.Rows.Count > 0 AndAlso Length(dt.Rows(0)("IDEjercicio")) > 0 Then
                            dr("IDEjercicio") = dt.Rows(0)("IDEjercicio")
                        End If
                    End If
                Else
                    dr("IDEjercicio") = data.IDEjercicio
                End If


                dr("FechaContabilizacion") = Today()
                ' For example, NuevaSituacion 1 sets Pagado to 1, while the -1 default leaves
                ' Pagado unchanged.
                If info.NuevaSituacion.HasValue AndAlso info.NuevaSituacion >= 0 Then dr("Pagado") = info.NuevaSituacion

            Else
                ' An already posted line is only accepted when multiple accounting is on and this
                ' same run has already registered it for the other book.
                If parametros.ContabilidadMultiple = False OrElse cont.ExistElement(dr("IDLineaVariosControl"), enumDiarioTipoApunte.Varios) = False Then
                    ApplicationService.GenerateError("Los conceptos Varios ya están contabilizados.")
                End If

            End If
        Next
        ' All changed rows are saved together after the loop.
        BusinessHelper.UpdatePackage(New UpdatePackage(dtLineasVarios))
    End Sub

    ''' <summary>
    ''' Carries the line IDs and the year between TratarElementosContabilizadosCorrectamente and
    ''' ActualizarVariosObra.
    ''' </summary>
    <Serializable()> Public Class DataActualizarVariosObra
        Public IDLineaVarios As Integer()
        Public IDEjercicio As String

        Public Sub New(ByVal IDLineaVarios As Integer(), ByVal IDEjercicio As String)
            Me.IDLineaVarios = IDLineaVarios
            Me.IDEjercicio = IDEjercicio
        End Sub
    End Class
End Class

Public Class PrcContabilizacionVarios
    Inherits Process(Of DataPrcContabilizacionVarios, ResultContabilizacion)

    ''' <summary>
    ''' Each task consumes the previous task's output: the initial data, then the header array,
    ''' which is checked and then posted header by header.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcContabilizacionVarios)(AddressOf ProcesoContabilizacion.DatosIniciales)
        AddTask(Of DataPrcContabilizacionVarios, AsientoCab())(AddressOf PrepararDatosContabilizar)
        AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)

        ' Every header returned by PrepararDatosContabilizar is posted by its own
        ' PrcCrearAsientoVarios run.
        AddForEachTask(Of PrcCrearAsientoVarios)()
        AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)

    End Sub

    ''' <summary>
    ''' Turns the pending simulated lines of one process run into journal headers, each holding its
    ''' lines as elements. Accounting-book headers come first and tax-book headers follow.
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionVarios, ByVal services As ServiceProvider) As AsientoCab()
        Dim dtLineas As DataTable

        Dim FiltroID As New Filter
        FiltroID.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        ' Only fully posted lines are excluded, so a line posted in just one book is still loaded
        ' and gets an element for the other book only.
        FiltroID.Add(New NumberFilterItem("Contabilizado", FilterOperator.NotEqual, enumContabilizado.CorrectamenteContabilizado))
        dtLineas = New BE.DataEngine().Filter("SimulacionContableVarios", FiltroID)

        Dim parametros As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim aContabilizar As AsientoCabVarios() = New AsientoCabVarios() {}
        Dim aContabilizarMultiple As AsientoCabVarios() = New AsientoCabVarios() {}


        Dim cache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        ' The tax year is taken from the cached info of the accounting year and overwrites any
        ' value already in data.
        If parametros.ContabilidadMultiple Then

            Dim einfo As EjercicioContableInfo
            einfo = cache.GetEntity(data.IDEjercicio)
            data.IDEjercicioTributario = einfo.IDEjercicioTributario
        End If

        ' In grouped mode, one header per book is created up front, and every row's element is
        ' later added to that header.
        If data.AgruparBanco Then
            ReDim Preserve aContabilizar(aContabilizar.Length)
            aContabilizar(aContabilizar.Length - 1) = New AsientoCabVarios(data.IDEjercicio, data.FechaApunte, enumDiarioTipoApunte.Varios, data.AgruparBanco)
            If parametros.ContabilidadMultiple Then
                If Length(data.IDEjercicioTributario) > 0 Then
                    ReDim Preserve aContabilizarMultiple(aContabilizarMultiple.Length)
                    aContabilizarMultiple(aContabilizarMultiple.Length - 1) = New AsientoCabVarios(data.IDEjercicioTributario, data.FechaApunte, enumDiarioTipoApunte.Varios, data.AgruparBanco)
                End If
            End If
        End If

        Dim cBanco As String
        Dim cache2 As EntityInfoCache(Of BancoPropioInfo) = services.GetService(Of EntityInfoCache(Of BancoPropioInfo))()
        ' cBanco stays Nothing when no bank is given, or when the cached info has an empty
        ' IDBancoPropio.
        If Length(data.IDBancoPropio) > 0 Then
            Dim binfo As BancoPropioInfo
            binfo = cache2.GetEntity(data.IDBancoPropio)
            If Length(binfo.IDBancoPropio) > 0 Then
                cBanco = binfo.CContable
            End If
        End If

        ' The sum covers every loaded line and is 0 when there are none. For example, lines of 100
        ' and 50 give an ImporteTotal of 150 on the grouped header.
        Dim importeBanco As Double = CType(Nz(dtLineas.Compute("SUM(ImporteA)", Nothing), 0), Double)
        For Each row As DataRow In dtLineas.Select()
            Dim cta2 As String
            Dim cta As String
            cta2 = data.IDEjercicioTributario
            cta = data.IDEjercicio

            ' A line already posted to the accounting book gets no accounting element, and one
            ' posted to the tax book gets no tax-book element.
            If row("Contabilizado") = enumContabilizado.CorrectamenteContabilizadoContable Then
                cta = String.Empty
            End If
            If row("Contabilizado") = enumContabilizado.CorrectamenteContabilizadoFiscal Then
                cta2 = String.Empty
            End If

            ' Without grouping, each row gets its own header in each book where it still needs
            ' posting.
            If data.AgruparBanco = False Then
                If Length(cta) > 0 Then
                    ReDim Preserve aContabilizar(aContabilizar.Length)
                    aContabilizar(aContabilizar.Length - 1) = New AsientoCabVarios(cta, data.FechaApunte, enumDiarioTipoApunte.Varios, data.AgruparBanco)
                End If
                If parametros.ContabilidadMultiple Then
                    If Length(cta2) > 0 Then
                        ReDim Preserve aContabilizarMultiple(aContabilizarMultiple.Length)
                        aContabilizarMultiple(aContabilizarMultiple.Length - 1) = New AsientoCabVarios(cta2, data.FechaApunte, enumDiarioTipoApunte.Varios, data.AgruparBanco)
                    End If
                End If
            End If

            ' The last header is either the single grouped header or the one just created for this
            ' row, so the element always lands in the right header.
            If Length(cta) > 0 Then
                aContabilizar(aContabilizar.Length - 1).IDCContableBanco = cBanco
                aContabilizar(aContabilizar.Length - 1).DescApunte = data.DescApunte

                If data.AgruparBanco Then
                    aContabilizar(aContabilizar.Length - 1).ImporteTotal = importeBanco
                End If


                Dim elem As New ElementoContabilizar
                elem.IDDocumento = CType(row("IDDocumento"), Integer)
                ' Concatenating String.Empty turns a DBNull account into an empty string before
                ' the cast.
                elem.IDCContable = CType(row("Cuenta") & String.Empty, String)

                elem.Row = row
                aContabilizar(aContabilizar.Length - 1).Add(elem)
            End If
            If parametros.ContabilidadMultiple Then
                If Length(cta2) > 0 Then
                    Dim elem As New ElementoContabilizar
                    elem.IDDocumento = CType(row("IDDocumento"), Integer)
                    elem.IDCContable = CType(row("Cuenta") & String.Empty, String)
                    elem.Row = row

                    aContabilizarMultiple(aContabilizarMultiple.Length - 1).DescApunte = data.DescApunte
                    aContabilizarMultiple(aContabilizarMultiple.Length - 1).IDCContableBanco = cBanco

                    If data.AgruparBanco Then
                        aContabilizarMultiple(aContabilizarMultiple.Length - 1).ImporteTotal = importeBanco
                    End If

                    aContabilizarMultiple(aContabilizarMultiple.Length - 1).Add(elem)
                End If
            End If
        Next

        ' Tax-book headers are appended after all accounting ones. Example: three ungrouped
        ' lines, one already posted to the tax book, give three accounting headers followed
        ' by two tax headers.
        If Not aContabilizarMultiple Is Nothing AndAlso aContabilizarMultiple.Length > 0 Then
            ' Each tax header is appended one slot at a time, keeping the order in which it was
            ' built.
            For c As Integer = 0 To aContabilizarMultiple.Length - 1
                ReDim Preserve aContabilizar(aContabilizar.Length)
                aContabilizar(aContabilizar.Length - 1) = aContabilizarMultiple(c)
            Next
        End If

        Return aContabilizar
    End Function


End Class
