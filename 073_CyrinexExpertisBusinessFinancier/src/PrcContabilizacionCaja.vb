' Turns pending cash-journal movements into accounting entries. PrcContabilizacionCaja reads
' movements from the SimulacionContableCaja view and splits each row into up to two headers, a
' collection-side one and a payment-side one, each on its own exercise and holding that single
' row. The headers are handed one by one to PrcCrearAsientoCaja. It creates an entry document for
' each header and adds, for every row with a non-zero amount, an apunte from the "CuentaVarios"
' template and an apunte from the "CuentaBanco" template. The resulting documents are gathered by
' ProcesoContabilizacion.GetResultado.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio


Public Class PrcContabilizacionCaja
    Inherits Process(Of DataPrcContabilizacionCaja, ResultContabilizacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionCaja)(AddressOf ProcesoContabilizacion.DatosIniciales)
        ' PrepararDatosContabilizar turns the loaded data into the header array that the following
        ' tasks validate and then process header by header.
        Me.AddTask(Of DataPrcContabilizacionCaja, AsientoCab())(AddressOf PrepararDatosContabilizar)
        Me.AddTask(Of AsientoCab())(AddressOf ProcesoContabilizacion.ValidarExistenDatosContabilizar)
        Me.AddForEachTask(Of PrcCrearAsientoCaja)()
        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionCaja, ByVal services As ServiceProvider) As AsientoCab()
        Dim fSimulacion As New Filter
        Dim dFechaAsiento As Date
        Dim IDEjercicio, IDEjercicioCobro, IDEjercicioPago, IDEjercicioPagoFecha As String
        ' The explicit ID list is used only when no process GUID is set and the list is non-empty;
        ' in every other case rows are selected by IDProcess.
        If data.IDProcess.Equals(Guid.Empty) AndAlso Not data.IDDiarioCaja Is Nothing AndAlso data.IDDiarioCaja.Count > 0 Then
            fSimulacion.Add(New InListFilterItem("IDDiarioCaja", data.IDDiarioCaja, FilterType.Numeric))
        Else
            fSimulacion.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        End If
        ' The view gives Contabilizado 1 to the movements still to post and 0 to those posted.
        fSimulacion.Add(New NumberFilterItem("Contabilizado", FilterOperator.Equal, enumContabilizado.Contabilizado))
        Dim dt As DataTable = New BE.DataEngine().Filter("SimulacionContableCaja", fSimulacion, Nothing, Nothing, False, False)
        Dim parametro As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim eicache As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        ' Both arrays start empty and grow by one header per qualifying row.
        Dim listCabCobro(-1), listCabPago(-1) As AsientoCabDatosBanco

        ' Rows are sorted by date so that rows sharing a date are consecutive. The exercise lookup
        ' then runs only when the date differs from the previous row's.
        For Each dr As DataRow In dt.Select(Nothing, "FechaApunte")
            If dFechaAsiento <> dr("FechaApunte") Then
                Dim de As EjercicioContableInfo = ProcessServer.ExecuteTask(Of Date, EjercicioContableInfo)(AddressOf EjercicioContable.PredeterminadoInfo, CDate(dr("FechaApunte")), services)
                ' If the default exercise for the date is a tax exercise, the payment side uses it
                ' (multiple accounting only). The collection side uses the first exercise pointing
                ' to it through IDEjercicioTributario, or none if there is no such exercise.
                ' Otherwise the collection side uses the default exercise and the payment side its
                ' IDEjercicioTributario.
                If de.EjercicioTributario Then
                    ' IDEjercicioPago is only ever given an exercise under ContabilidadMultiple;
                    ' without it, payment-side headers receive no exercise.
                    If parametro.ContabilidadMultiple Then
                        IDEjercicioPago = de.IDEjercicio
                    End If
                    Dim dt2 As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", de.IDEjercicio), Nothing, Nothing)
                    If dt2.Rows.Count > 0 Then
                        IDEjercicioCobro = CStr(dt2.Rows(0)("IDEjercicio"))
                    Else
                        IDEjercicioCobro = String.Empty
                    End If
                Else
                    IDEjercicioCobro = de.IDEjercicio
                    If parametro.ContabilidadMultiple Then
                        IDEjercicioPago = de.IDEjercicioTributario
                    End If
                End If
                ' The per-date exercises are saved here because the per-row checks below may blank
                ' the working variables. The Else branch restores them for the next row with the
                ' same date.
                IDEjercicio = IDEjercicioCobro
                IDEjercicioPagoFecha = IDEjercicioPago
                dFechaAsiento = CDate(dr("FechaApunte"))
            Else
                IDEjercicioCobro = IDEjercicio
                IDEjercicioPago = IDEjercicioPagoFecha
            End If
            ' A row marked SoloPago gets no payment-side header, and one marked SoloCobro gets no
            ' collection-side header.
            If dr("Contabilizado") = enumContabilizado.SoloPago Then
                IDEjercicioPago = String.Empty
            End If
            If dr("Contabilizado") = enumContabilizado.SoloCobro Then
                IDEjercicioCobro = String.Empty
            End If
            ' Each header carries one element built from the row: movement account, IDDiarioCaja
            ' as document and the row itself for amounts. A row with both exercises yields two
            ' headers with the same element data.
            If Length(IDEjercicioCobro) > 0 Then
                ReDim Preserve listCabCobro(listCabCobro.Length)
                listCabCobro(listCabCobro.Length - 1) = New AsientoCabDatosBanco(IDEjercicioCobro, CDate(dr("FechaApunte")), enumDiarioTipoApunte.ApunteCaja, False)
                ' Concatenating String.Empty turns a DBNull account into an empty string, which
                ' CuentaBanco later replaces with the template account.
                listCabCobro(listCabCobro.Length - 1).IDCContableBanco = dr("CuentaBP") & String.Empty
                listCabCobro(listCabCobro.Length - 1).DescApunte = dr("DescApunte")
                Dim e As New ElementoContabilizar
                e.IDCContable = dr("Cuenta") & String.Empty
                e.IDDocumento = dr("IDDiarioCaja")
                e.Row = dr
                listCabCobro(listCabCobro.Length - 1).Add(e)
            End If
            If Length(IDEjercicioPago) > 0 Then
                ReDim Preserve listCabPago(listCabPago.Length)
                listCabPago(listCabPago.Length - 1) = New AsientoCabDatosBanco(IDEjercicioPago, CDate(dr("FechaApunte")), enumDiarioTipoApunte.ApunteCaja, False)
                listCabPago(listCabPago.Length - 1).IDCContableBanco = dr("CuentaBP") & String.Empty
                listCabPago(listCabPago.Length - 1).DescApunte = dr("DescApunte")

                Dim e As New ElementoContabilizar
                e.IDCContable = dr("Cuenta") & String.Empty
                e.IDDocumento = dr("IDDiarioCaja")
                e.Row = dr
                listCabPago(listCabPago.Length - 1).Add(e)
            End If
        Next
        ' Payment headers are appended after all collection headers. The returned order is
        ' therefore every collection header by date, then every payment header by date.
        If Not listCabPago Is Nothing AndAlso listCabPago.Length > 0 Then
            For i As Integer = 0 To listCabPago.Length - 1
                ReDim Preserve listCabCobro(listCabCobro.Length)
                listCabCobro(listCabCobro.Length - 1) = listCabPago(i)
            Next
        End If
        ' With no matching rows an empty array is returned; ValidarExistenDatosContabilizar runs
        ' on it next.
        Return listCabCobro
    End Function

End Class

''' <summary>
''' Runs once per header: creates the document, adds the movement-side and bank-side apuntes, then
''' adds the document to the result. CuentaVarios must run before CuentaBanco because CuentaBanco
''' overwrites each element's account.
''' </summary>
Public Class PrcCrearAsientoCaja
    Inherits Process(Of AsientoCab)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaVarios)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf CuentaBanco)
        Me.AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    ''' <summary>
    ''' Uses the "CuentaVarios" template of the "Caja" group; if no template is found, no apunte is
    ''' added. For each element with a non-zero ImporteA, the account is the movement's own, falling
    ''' back to the template's. The description is the header description, then " - ", then the
    ''' template description, with field values substituted. The amount is converted into A and B
    ''' values using currency A's rates, and the side comes from the template's DH.
    ''' </summary>
    <Task()> Public Shared Sub CuentaVarios(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim d As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaVarios", "Caja")
        Dim pPlantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, d, services)
        If Not pPlantilla Is Nothing Then
            Dim mcache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim m As MonedaInfo = mcache.MonedaA
            For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
                ' Null amounts count as zero, so rows with no amount produce no apunte on either
                ' side.
                If Nz(e.Row("ImporteA"), 0) <> 0 Then
                    If Length(e.IDCContable) = 0 Then
                        e.IDCContable = pPlantilla.IDCContable
                    End If
                    e.DescApunte = doc.AsientoCabecera.DescApunte
                    e.DescApunte = e.DescApunte + " - " + pPlantilla.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                    Dim vb As ValoresAyB = New ValoresAyB(CDbl(Nz(e.Row("ImporteA"), 0)), m.ID, m.CambioA, m.CambioB)
                    Dim vcc As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, vb, services)

                    Dim apu As New Apunte(e)
                    apu.ImporteApunteA = vcc.ImporteA
                    apu.ImporteApunteB = vcc.ImporteB
                    apu.DH = pPlantilla.DH
                    Dim dca As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, apu)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dca, services)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the counterpart apunte for each non-zero element from the "CuentaBanco" template. The
    ''' account is the header's bank account (CuentaBP), falling back to the template's, and the
    ''' description is only the template's. Amount conversion and DH work as in CuentaVarios.
    ''' </summary>
    <Task()> Public Shared Sub CuentaBanco(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim d As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaBanco", "Caja")
        Dim pPlantilla As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, d, services)
        If Not pPlantilla Is Nothing Then
            Dim mcache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim m As MonedaInfo = mcache.MonedaA
            For Each e As ElementoContabilizar In doc.AsientoCabecera.Items
                If Nz(e.Row("ImporteA"), 0) <> 0 Then
                    ' The cast holds because PrepararDatosContabilizar creates every header as
                    ' AsientoCabDatosBanco.
                    e.IDCContable = CType(e.AsientoCabecera, AsientoCabDatosBanco).IDCContableBanco & String.Empty
                    If Length(e.IDCContable) = 0 Then e.IDCContable = pPlantilla.IDCContable
                    e.DescApunte = pPlantilla.DescApunte
                    ProcessServer.ExecuteTask(Of ElementoContabilizar)(AddressOf ProcesoContabilizacion.SustituirCampoValorDescApunte, e, services)
                    Dim vb As ValoresAyB = New ValoresAyB(CDbl(Nz(e.Row("ImporteA"), 0)), m.ID, m.CambioA, m.CambioB)
                    Dim vcc As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, vb, services)

                    Dim apu As New Apunte(e)
                    apu.ImporteApunteA = vcc.ImporteA
                    apu.ImporteApunteB = vcc.ImporteB
                    apu.DH = pPlantilla.DH
                    Dim dca As New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, apu)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dca, services)
                End If
            Next
        End If
    End Sub
End Class

''' <summary>
''' Clase que añade los campos necesarios para el proceso de contabilización en el cierre de IVA
''' </summary>
''' <remarks>
''' Sólo necesita la información de la liquidación o declaración que cierra IVA
''' </remarks>
Public Class AsientoCabCierreIVA
    Inherits AsientoCab

#Region " Propiedades "

    Public AñoDeclaracion As Int32
    Public NumeroDeclaracion As Int32
    ''' <summary>
    ''' Indica si el saldo pendiente de IVA se compensará contra las haciendas
    ''' </summary>
    Public Compensar As Boolean
    ''' <summary>
    ''' Importe que se compensará del saldo pendiente de IVA
    ''' </summary>
    Public ImporteCompensar As Double

    ''' <summary>
    ''' Campo importe de soportado pendiente de repercutir
    ''' </summary>
    Public ImpSoporReperA As Double
    ''' <summary>
    ''' Campo importe de soportado pendiente de repercutir
    ''' </summary>
    Public ImpSoporReperB As Double

    ''' <summary>
    ''' Nº de documento que se rellenará con una combinación de los campos NumeroDeclaración y AñoDeclaración
    ''' </summary>
    Public NDocumento As String

    ''' <summary>
    ''' NDocumento is the declaration number, a semicolon, then the year; for example, declaration
    ''' number 3 gives "3;" followed by the year.
    ''' </summary>
    Public Sub New(ByVal IDEjercicio As String, ByVal FechaApunte As Date, ByVal IDTipoApunte As enumDiarioTipoApunte, ByVal AñoDeclaracion As Int32, ByVal NumeroDeclaracion As Int32)
        MyBase.New(IDEjercicio, FechaApunte, IDTipoApunte)
        Me.AñoDeclaracion = AñoDeclaracion
        Me.NumeroDeclaracion = NumeroDeclaracion
        Me.NDocumento = NumeroDeclaracion & ";" & AñoDeclaracion
    End Sub
#End Region

End Class
