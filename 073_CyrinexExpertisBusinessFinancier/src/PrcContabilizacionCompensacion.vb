' Builds compensation journal entries that offset supplier payments against customer collections
' taken from an earlier simulation. PrcContabilizacionCompensacion registers a pipeline in which
' PrepararDatosContabilizar reads the pending simulated payment and collection rows for two
' process IDs. It groups them into one accounting-year header and, when a tax year is known, one
' tax-year header. A shared validation step follows, then PrcCrearAsientoCompensacion runs once
' per header to create the document, run the account tasks and add it to the result.
' AsientoCabEfectos is a header subtype that carries a bank-grouping flag and totals.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class PrcContabilizacionCompensacion
    Inherits Process(Of DataPrcContabilizacionCompensacion, ResultContabilizacion)

    ''' <summary>
    ''' Each task consumes the output type of the one before, so the order matters: headers go to
    ''' validation, each header is then handled by PrcCrearAsientoCompensacion, and GetResultado
    ''' produces the ResultContabilizacion.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        AddTask(Of DataPrcContabilizacionCompensacion, AsientoCab())(New Task(Of DataPrcContabilizacionCompensacion, AsientoCab())(AddressOf PrepararDatosContabilizar))
        AddTask(Of AsientoCab())(New Task(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar))
        AddForEachTask(Of PrcCrearAsientoCompensacion)()
        AddTask(Of Object, ResultContabilizacion)(New Task(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado))

    End Sub

    ''' <summary>
    ''' Returns at most two headers, one for the accounting year and one for the tax year, keeping
    ''' only headers that hold at least one payment and one collection, so the array can be empty.
    ''' </summary>
    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionCompensacion, ByVal services As ServiceProvider) As AsientoCab()
        Dim dtPagos As DataTable
        Dim dtCobros As DataTable
        Dim oFiltroPago As GuidFilterItem
        Dim oFiltroCobro As GuidFilterItem
        Dim arrAsientos() As AsientoCabCompensacion
        Dim arrAsientosTributarios() As AsientoCabCompensacion
        Dim arrAsientosOk() As AsientoCabCompensacion
        Dim docItemPago As ElementoContabilizar
        Dim docItemCobro As ElementoContabilizar
        Dim bdc As EntityInfoCache(Of EjercicioContableInfo)
        Dim oEjercicioInfo As EjercicioContableInfo

        Dim oParCont As ParametroContabilizacion
        Dim intIndAsiento As Integer
        Dim intIndAsientoT As Integer
        Dim ejer As String
        Dim ejert As String

        ' The services provider supplies both the accounting parameters and the cache of
        ' accounting-year info used below.
        oParCont = services.GetService(Of ParametroContabilizacion)()
        bdc = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        oFiltroPago = New GuidFilterItem("IDProcess", data.IDProcessPagos)
        ' Reads only the payment rows whose GUID column IDProcess equals data.IDProcessPagos.
        dtPagos = New DataEngine().Filter("SimulacionContableCompClteProvPago", oFiltroPago, Nothing, Nothing, False, False)

        ' A bound of -1 gives zero-length arrays, so Length works at once and each ReDim Preserve
        ' grows the array by exactly one.
        ReDim arrAsientos(-1)
        ReDim arrAsientosTributarios(-1)

        'Vamos procesando por pagos y cobros
        'Creamos su cabecera y sus items 
        ReDim Preserve arrAsientos(arrAsientos.Length)
        ' Only this one accounting-year header is created, and every qualifying payment and
        ' collection accumulates into it.
        arrAsientos(arrAsientos.Length - 1) = New AsientoCabCompensacion(data.IDEjercicio, data.FechaApunte, enumDiarioTipoApunte.Compensacion)
        arrAsientos(arrAsientos.Length - 1).DescApunte = data.DescApunte

        ' Under multiple accounting the tax year is looked up from the accounting year and written
        ' back into data. Otherwise any tax year already in data is used as received.
        If oParCont.ContabilidadMultiple Then
            oEjercicioInfo = bdc.GetEntity(data.IDEjercicio)
            data.IDEjercicioTributario = oEjercicioInfo.IDEjercicioTributario
        End If
        ejer = data.IDEjercicio
        ejert = data.IDEjercicioTributario

        ' The tax header exists only when a tax year is known. Every later tax-side addition tests
        ' the same condition, so index Length - 1 always points at an existing header.
        If Length(ejert) > 0 Then
            'Si no hay ejercicio tributario es que no hay contabilidad multiple, por tanto
            'todo va por el ejercicio contable
            ReDim Preserve arrAsientosTributarios(arrAsientosTributarios.Length)
            arrAsientosTributarios(arrAsientosTributarios.Length - 1) = New AsientoCabCompensacion(ejert, data.FechaApunte, enumDiarioTipoApunte.Compensacion)
            arrAsientosTributarios(arrAsientosTributarios.Length - 1).DescApunte = data.DescApunte

        End If

        For Each dr As DataRow In dtPagos.Rows
            ' A row goes to the accounting header when its status is NoContabilizado or
            ' NoContabilizadoCont. A NoContabilizado row therefore lands in both headers, while a
            ' NoContabilizadoTrib row goes only to the tax header.
            If dr("Contabilizado") = enumContabilizado.NoContabilizado OrElse _
               dr("Contabilizado") = enumContabilizado.NoContabilizadoCont Then

                docItemPago = New ElementoContabilizar
                docItemPago.IDDocumento = dr("IDPago")
                docItemPago.Row = dr
                arrAsientos(arrAsientos.Length - 1).AddPago(docItemPago)
                ' The totals sum ImpVencimientoA over the included rows. For example, payments of
                ' 100 and 50 give importeTotalPagos 150.
                arrAsientos(arrAsientos.Length - 1).importeTotalPagos += dr("ImpVencimientoA")
            End If


            If dr("Contabilizado") = enumContabilizado.NoContabilizado OrElse _
                dr("Contabilizado") = enumContabilizado.NoContabilizadoTrib Then

                If Length(ejert) > 0 Then
                    'Como ha contabilidad multiple habrá que ver si el pago se ha contabilizado 
                    'en contabilidad tributaria. Si no es así habrá que añadirla
                    docItemPago = New ElementoContabilizar
                    docItemPago.IDDocumento = dr("IDPago")
                    docItemPago.Row = dr
                    arrAsientosTributarios(arrAsientosTributarios.Length - 1).AddPago(docItemPago)
                    arrAsientosTributarios(arrAsientosTributarios.Length - 1).importeTotalPagos += dr("ImpVencimientoA")

                End If
            End If

        Next

        oFiltroCobro = New GuidFilterItem("IDProcess", data.IDProcessCobros)
        ' Collections are read the same way with data.IDProcessCobros and sorted by the same
        ' status rules, keyed by IDCobro.
        dtCobros = New DataEngine().Filter("SimulacionContableCompClteProvCobro", oFiltroCobro, Nothing, Nothing, False, False)

        For Each dr As DataRow In dtCobros.Rows
            If dr("Contabilizado") = enumContabilizado.NoContabilizado OrElse _
                        dr("Contabilizado") = enumContabilizado.NoContabilizadoCont Then

                docItemCobro = New ElementoContabilizar
                docItemCobro.IDDocumento = dr("IDCobro")
                docItemCobro.Row = dr
                arrAsientos(arrAsientos.Length - 1).AddCobro(docItemCobro)
                arrAsientos(arrAsientos.Length - 1).importeTotalCobros += dr("ImpVencimientoA")
            End If

            If dr("Contabilizado") = enumContabilizado.NoContabilizado OrElse _
                dr("Contabilizado") = enumContabilizado.NoContabilizadoTrib Then

                If Length(ejert) > 0 Then
                    'Como hay contabilidad multiple habrá que ver si el cobro se ha contabilizado 
                    'en contabilidad tributaria. Si no es así habrá que añadirlo
                    docItemCobro = New ElementoContabilizar
                    docItemCobro.IDDocumento = dr("IDCobro")
                    docItemCobro.Row = dr
                    arrAsientosTributarios(arrAsientosTributarios.Length - 1).AddCobro(docItemCobro)
                    arrAsientosTributarios(arrAsientosTributarios.Length - 1).importeTotalCobros += dr("ImpVencimientoA")
                End If

            End If
        Next

        ReDim arrAsientosOk(-1)
        ' A header is kept only when it has both collections and payments, since a compensation
        ' needs both sides. A header with payments but no collections is dropped.
        If Not arrAsientos Is Nothing AndAlso arrAsientos.Length > 0 Then

            For intIndAsiento = 0 To arrAsientos.Length - 1
                If arrAsientos(intIndAsiento).ItemsCobros.Length > 0 AndAlso arrAsientos(intIndAsiento).ItemsPagos.Length > 0 Then
                    ReDim Preserve arrAsientosOk(arrAsientosOk.Length)
                    arrAsientosOk(arrAsientosOk.Length - 1) = arrAsientos(intIndAsiento)
                End If
            Next

        End If

        If Not arrAsientosTributarios Is Nothing AndAlso arrAsientosTributarios.Length > 0 Then

            For intIndAsientoT = 0 To arrAsientosTributarios.Length - 1
                If arrAsientosTributarios(intIndAsientoT).ItemsCobros.Length > 0 AndAlso arrAsientosTributarios(intIndAsientoT).ItemsPagos.Length > 0 Then
                    ' The tax header is appended after the accounting header into the same array,
                    ' so the later per-header steps treat both alike.
                    ReDim Preserve arrAsientosOk(arrAsientosOk.Length)
                    arrAsientosOk(arrAsientosOk.Length - 1) = arrAsientosTributarios(intIndAsientoT)
                End If
            Next

        End If

        Return arrAsientosOk

    End Function

End Class

Partial Public Class PrcCrearAsientoCompensacion
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        ' CrearDocumentoAsientoContable turns the header into a document. The four account tasks
        ' then run on that document in the order registered, and AñadirAResultado adds it to the
        ' result last.
        AddTask(Of AsientoCab, DocumentoAsientoContable)(New Task(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable))

        AddTask(Of DocumentoAsientoContable)(New Task(Of DocumentoAsientoContable)(AddressOf CuentaProveedor))
        AddTask(Of DocumentoAsientoContable)(New Task(Of DocumentoAsientoContable)(AddressOf CuentaCliente))
        AddTask(Of DocumentoAsientoContable)(New Task(Of DocumentoAsientoContable)(AddressOf CuentaNegativa))
        AddTask(Of DocumentoAsientoContable)(New Task(Of DocumentoAsientoContable)(AddressOf CuentaPositiva))
        AddTask(Of DocumentoAsientoContable)(New Task(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado))

    End Sub


End Class

''' <summary>
''' The constructor sets only AgruparPorBanco, so ImporteTotal starts at 0 and ImporteTotalDivisa
''' starts as Nothing until callers assign them.
''' </summary>
Public Class AsientoCabEfectos
    Inherits AsientoCab

    Public AgruparPorBanco As Boolean
    Public ImporteTotal As Double
    Public ImporteTotalDivisa As Nullable(Of Double)
    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDTipoApunte As enumDiarioTipoApunte, ByVal AgruparPorBanco As Boolean)

        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)
        Me.AgruparPorBanco = AgruparPorBanco
    End Sub
End Class
