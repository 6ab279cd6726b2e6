Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Process for discounted remittances. It builds one AsientoCab header per group of simulation
''' lines, then creates one journal entry per header.
''' </summary>
Public Class PrcContabilizacionCobroAutoDescontado
    Inherits Process(Of DataPrcContabilizacionCobroAutomatico)
    Public Overloads Overrides Sub RegisterTasks()
        ' The array this task returns is what the ForEach task iterates, so each element
        ' becomes one journal entry.
        Me.AddTask(Of DataPrcContabilizacionCobroAutomatico, AsientoCab())(AddressOf PrepararDatosContabilizar)
        Me.AddForEachTask(Of PrcCrearAsientoCobroAutoDescontado)()
    End Sub

    <Task()> Public Shared Function PrepararDatosContabilizar(ByVal data As DataPrcContabilizacionCobroAutomatico, ByVal services As ServiceProvider) As AsientoCab()
        Dim f As New Filter
        Dim dtRemesas As DataTable
        Dim oParamContabilidad As ParametroContabilizacion
        Dim dblOtrosGastos As Double
        Dim strOrder As String

        ' If neither date option is set, strOrder stays Nothing and Select returns the rows
        ' unsorted. Grouping only compares each row with the previous one, so it then merges
        ' only rows that happen to be adjacent.
        If data.EnFechaVencimiento Then
            strOrder = "FechaVencimiento, IDRemesa"
        ElseIf data.EnFechaNegociacion Then
            strOrder = "FechaNegociacion, IDRemesa"
        End If

        ' Both arrays start empty. The first collects headers keyed by the value from
        ' EjercicioContable.Predeterminado, the second headers keyed by EjercicioTributario.
        Dim arrayAgrupaBanco(-1) As AsientoCabDatosBanco
        Dim arrayAgrupaBancoB(-1) As AsientoCabDatosBanco
        f.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        f.Add(New InListFilterItem("IDDocumento", data.IDsContabilizar))
        f.Add(New NumberFilterItem("IDTipoNegociacion", 1)) '1 Descontado, 0 Remesado
        ' Lines with Liquidado = 1 are excluded.
        f.Add(New NumberFilterItem("Liquidado", FilterOperator.Different, 1))
        dtRemesas = New DataEngine().Filter("SimulacionContableCobroAutomatico", f)

        If dtRemesas.Rows.Count > 0 Then

            Dim IDRemesaAnterior As String
            Dim IDRemesa As String
            Dim IDCuentaContableBanco As String
            Dim ImporteEfectivo As String
            Dim dFechaAnterior As Date
            'Antes de recorrer las remesas preguntamos si crear un Nuevo Asiento para cada
            'Documento. En caso afirmativo abrimos asientoAgrupa y asientoAgrupaB
            ' para añadir las cabeceras de cada remesa.
            oParamContabilidad = services.GetService(Of ParametroContabilizacion)()
            Dim eciEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
            Dim eciBancoPropio As EntityInfoCache(Of Negocio.BancoPropioInfo) = services.GetService(Of EntityInfoCache(Of Negocio.BancoPropioInfo))()
            ' This whole-table total is replaced on the first row unless that row's IDRemesa
            ' is empty, because VB compares Nothing as an empty string.
            dblOtrosGastos = Nz(dtRemesas.Compute("SUM(ImporteA)", Nothing), 0)
            With dtRemesas
                For Each dtrRemesa As DataRow In .Select(Nothing, strOrder)
                    IDRemesa = CStr(dtrRemesa("idRemesa"))
                    ' Option Compare Text makes this comparison case-insensitive.
                    If IDRemesa <> IDRemesaAnterior Then
                        ' Per-remittance total, recomputed only when the remittance changes.
                        ' Example: remittance 7 with lines of 100 and 250 gives 350.
                        dblOtrosGastos = Nz(dtRemesas.Compute("SUM(ImporteA)", "IDRemesa =" & dtrRemesa("idRemesa")), 0)
                    End If
                    Dim EjercicioTributario As String = String.Empty
                    Dim Ejercicio As String = String.Empty

                    '1) En caso de que contabilidad multiple esté activo y Liquidado=3 (Factura generada automáticamente) y 
                    '   (Haya cambiado la fecha de vencimiento y esté activado el parámetro de contab. múltiple por fecha de vencimiento) 
                    '       o (haya cambiado la fecha de negociación y esté activado el parámetro de contab. múltiple por fecha de negociación)
                    '       o (haya cambiado la fecha del apunte y esté activado el parámetro de contab. múltiple por fecha del apunte)
                    '       Rellenamos el asiento del pago con los datos del nuevo ejercicio contable

                    Dim IDEfectoRemesa As String
                    ' IDEfectoRemesa and dFechaApunte are declared inside the loop without an
                    ' initializer, so VB keeps the previous row's value. IDEfectoRemesa is
                    ' refreshed when the posting date changes or after a generated-invoice row
                    ' cleared it.
                    If oParamContabilidad.ContabilidadMultiple = True _
                    AndAlso dtrRemesa("Liquidado") = BusinessEnum.enumContabilizado.enFacturaGenerada Then
                        IDEfectoRemesa = String.Empty
                        dFechaAnterior = Nothing
                    End If

                    Dim dFechaApunte As Date
                    ' An explicit posting date overrides the per-row due or negotiation date
                    ' for every line.
                    If data.FechaApunte <> Nothing Then
                        dFechaApunte = data.FechaApunte
                    ElseIf data.EnFechaVencimiento Then
                        dFechaApunte = CDate(dtrRemesa("FechaVencimiento"))
                    ElseIf data.EnFechaNegociacion Then
                        dFechaApunte = CDate(dtrRemesa("FechaNegociacion"))
                    End If
                    ' On the first row dFechaAnterior is the default Date. If dFechaApunte is
                    ' also the default, Predeterminado is never called and IDEfectoRemesa
                    ' stays empty.
                    If dFechaApunte <> dFechaAnterior Then
                        'Se ha cambiado la fecha de vencimiento (Si se ha elegido esta opción)
                        IDEfectoRemesa = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, dFechaApunte, services)
                        dFechaAnterior = dFechaApunte
                    End If

                    If oParamContabilidad.ContabilidadMultiple = True _
                    AndAlso (dtrRemesa("Liquidado") = BusinessEnum.enumContabilizado.enFacturaGenerada OrElse dtrRemesa("Liquidado") = BusinessEnum.enumContabilizado.enNoContabilizado) _
                    Then
                        'No analizamos ejercicio multiple porque se coje el predeterminado, quizá habria que hacelo :)
                        Dim oEjercicio As EjercicioContableInfo = eciEjercicio.GetEntity(IDEfectoRemesa)
                        ' The tax year comes from the default year at the posting date, not
                        ' from the remittance's own year.
                        EjercicioTributario = oEjercicio.IDEjercicioTributario
                        'Clonado de la configuración del Ejercicio Nuevo del pago (los datos de ejercicio y cuentas de
                        'control se recuperan a través del EjercicioTributario del ejercicio predeterminado 
                        ' a la fecha del apunte, siempre.
                        'No cogemos la configuracion del ejercicio del propio efecto de la remesa.
                        If Length(EjercicioTributario) > 0 Then
                            ' If several years share the tax year, the first row returned is
                            ' used. No order is requested.
                            Dim dtEjercicio As DataTable = New EjercicioContable().Filter(New StringFilterItem("IDEjercicioTributario", EjercicioTributario))
                            If dtEjercicio.Rows.Count > 0 Then
                                Ejercicio = dtEjercicio.Rows(0)("IDEjercicio")
                            End If
                        End If
                    End If

                    'Si no quieren agrupar el efecto de la remesa con el del Pago primer
                    'pago de la remesa
                    If dtrRemesa("Liquidado") = BusinessEnum.enumContabilizado.enContabilizadoSinEfectoRemesa Then
                        ' Clearing this keeps the row out of the EjercicioTributario grouping,
                        ' so no second header or line is made for it.
                        EjercicioTributario = String.Empty
                    End If
                    'Si el pago se realiza sobre el efecto de la remesa.
                    'Significa que el importe del pago se queda como resto en el efecto => No necesitamos obtener pago complementario
                    If dtrRemesa("Liquidado") = BusinessEnum.enumContabilizado.enFacturaGenerada Then
                        IDEfectoRemesa = String.Empty
                        dFechaAnterior = Nothing
                    End If

                    'Cuando hubiera más de un efecto en la remesa
                    'para cada iteración del filtro, ya que si no sería siempre el mismo.
                    If (Not data.AgruparBanco OrElse (data.AgruparBanco AndAlso IDEfectoRemesa <> IDCuentaContableBanco)) _
                        OrElse (data.AgruparBanco AndAlso IDRemesa <> IDRemesaAnterior) Then

                        If Length(IDEfectoRemesa) > 0 Then
                            ReDim Preserve arrayAgrupaBanco(arrayAgrupaBanco.Length)
                            arrayAgrupaBanco(arrayAgrupaBanco.Length - 1) = New AsientoCabDatosBanco(IDEfectoRemesa, _
                                                                                                    dFechaApunte, enumDiarioTipoApunte.diEfectosDescontados, _
                                                                                                    data.AgruparBanco)

                            ' The remittance total is stored only on the header opened at a
                            ' remittance change. ApunteDebeBancoEfectos posts it as the single
                            ' bank debit.
                            If data.AgruparBanco AndAlso IDRemesa <> IDRemesaAnterior Then arrayAgrupaBanco(arrayAgrupaBanco.Length - 1).ImporteBanco = dblOtrosGastos
                        End If
                        If Length(EjercicioTributario) > 0 Then
                            ReDim Preserve arrayAgrupaBancoB(arrayAgrupaBancoB.Length)
                            arrayAgrupaBancoB(arrayAgrupaBancoB.Length - 1) = New AsientoCabDatosBanco(EjercicioTributario, _
                                                                                                        dFechaApunte, enumDiarioTipoApunte.diEfectosDescontados, _
                                                                                                        data.AgruparBanco)
                            If data.AgruparBanco AndAlso IDRemesa <> IDRemesaAnterior Then arrayAgrupaBancoB(arrayAgrupaBancoB.Length - 1).ImporteBanco = dblOtrosGastos
                        End If
                    End If  'Agrupar por Linea en documento o por lote o por remesa
                    ' An empty IDRemesa does not reset the previous remittance.
                    If Length(IDRemesa) > 0 Then IDRemesaAnterior = IDRemesa
                    If Length(IDEfectoRemesa) > 0 Then
                        IDCuentaContableBanco = IDEfectoRemesa
                    ElseIf Length(EjercicioTributario) > 0 Then
                        IDCuentaContableBanco = Ejercicio
                    End If

                    ' ImporteEfectivo is declared outside the loop. A row without
                    ' IDBancoPropio therefore reuses the previous row's CEfectosDescontados
                    ' account.
                    If Length(dtrRemesa("IDBancoPropio")) > 0 Then
                        Dim BancoPropio As Negocio.BancoPropioInfo
                        BancoPropio = eciBancoPropio.GetEntity(dtrRemesa("IDBancoPropio"))
                        If Length(BancoPropio.IDBancoPropio) > 0 Then ImporteEfectivo = BancoPropio.CEfectosDescontados
                    End If
                    If Length(IDEfectoRemesa) > 0 Then
                        ' Rows that did not open a header join the last one, which is how
                        ' grouping merges lines. Account and description are overwritten by
                        ' every added row, so the last row's values win.
                        arrayAgrupaBanco(arrayAgrupaBanco.Length - 1).IDCContableBanco = ImporteEfectivo
                        arrayAgrupaBanco(arrayAgrupaBanco.Length - 1).DescApunte = data.Observaciones & " Remesa." & dtrRemesa("IDRemesa")

                        Dim c As New ElementoContabilizar
                        c.IDDocumento = CInt(dtrRemesa("IDDocumento"))
                        c.Row = dtrRemesa
                        arrayAgrupaBanco(arrayAgrupaBanco.Length - 1).Add(c)
                    End If

                    'Hacemos lo mismo para la agrupacion por ejercicio
                    If Length(EjercicioTributario) > 0 Then
                        arrayAgrupaBancoB(arrayAgrupaBancoB.Length - 1).IDCContableBanco = ImporteEfectivo
                        arrayAgrupaBancoB(arrayAgrupaBancoB.Length - 1).DescApunte = data.Observaciones & " Remesa." & dtrRemesa("IDRemesa")
                        Dim c As New ElementoContabilizar
                        c.IDDocumento = CInt(dtrRemesa("IDDocumento"))
                        c.Row = dtrRemesa
                        arrayAgrupaBancoB(arrayAgrupaBancoB.Length - 1).Add(c)
                    End If
                Next
            End With
        End If
        ' B headers are appended after the A headers, so all of those entries are created
        ' after the A entries.
        If Not arrayAgrupaBancoB Is Nothing AndAlso arrayAgrupaBancoB.Length > 0 Then
            For i As Integer = 0 To arrayAgrupaBancoB.Length - 1
                ReDim Preserve arrayAgrupaBanco(arrayAgrupaBanco.Length)
                arrayAgrupaBanco(arrayAgrupaBanco.Length - 1) = arrayAgrupaBancoB(i)
            Next
        End If
        Return arrayAgrupaBanco
    End Function

    ''' <summary>
    ''' Empty data raises an error only in AsientoUnicoRemesa mode. Other modes accept it.
    ''' </summary>
    <Task()> Public Shared Sub ValidarExistenDatosContabilizar(ByVal data As AsientoCab(), ByVal services As ServiceProvider)
        Dim oParamContab As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        If oParamContab.TipoAsientoRemesa = BusinessEnum.enumTipoAsientoRemesa.AsientoUnicoRemesa Then
            If data Is Nothing OrElse data.Length = 0 Then
                ApplicationService.GenerateError("No hay datos a contabilizar.")
            End If
        End If
    End Sub

End Class

''' <summary>
''' Dispatches to the discounted, negotiated or anticipated process according to the flags on
''' data.
''' </summary>
Public Class PrcContabilizacionCobroAutomatico
    Inherits Process(Of DataPrcContabilizacionCobroAutomatico, ResultContabilizacion)

    Public Overrides Sub RegisterTasks()
        Me.AddTask(Of DataPrcContabilizacionCobroAutomatico)(AddressOf ProcesoContabilizacion.DatosIniciales)
        ' Each condition is evaluated independently, so more than one branch can run for the
        ' same data.
        Me.AddIfThenTask(Of PrcContabilizacionCobroAutoDescontado, DataPrcContabilizacionCobroAutomatico)(AddressOf RemesaNotTipoRemesaBancoAClienteYNoAnticipo)
        Me.AddIfThenTask(Of PrcContabilizacionCobroAutoNegociado, DataPrcContabilizacionCobroAutomatico)(AddressOf TipoRemesaBancoAEfectosClientesYNoAnticipo)
        Me.AddIfThenTask(Of PrcContabilizacionCobroAutoAnticipado, DataPrcContabilizacionCobroAutomatico)(AddressOf EsAnticipo)
        ' The result is collected after whichever branches ran.
        Me.AddTask(Of Object, ResultContabilizacion)(AddressOf ProcesoContabilizacion.GetResultado)
    End Sub

    ''' <summary>
    ''' Advances return False here, so only the anticipated branch handles them.
    ''' </summary>
    <Task()> Public Shared Function RemesaNotTipoRemesaBancoAClienteYNoAnticipo(ByVal data As DataPrcContabilizacionCobroAutomatico, ByVal services As ServiceProvider) As Boolean
        If ProcessServer.ExecuteTask(Of DataPrcContabilizacionCobroAutomatico, Boolean)(AddressOf EsAnticipo, data, services) Then
            Return False
        Else
            Return ProcessServer.ExecuteTask(Of DataPrcContabilizacionCobroAutomatico, Boolean)(AddressOf ProcesoContabilizacion.NotTipoRemesaBancoACliente, data, services)
        End If
    End Function

    <Task()> Public Shared Function TipoRemesaBancoAEfectosClientesYNoAnticipo(ByVal data As DataPrcContabilizacionCobroAutomatico, ByVal services As ServiceProvider) As Boolean
        If ProcessServer.ExecuteTask(Of DataPrcContabilizacionCobroAutomatico, Boolean)(AddressOf EsAnticipo, data, services) Then
            Return False
        Else
            Return ProcessServer.ExecuteTask(Of DataPrcContabilizacionCobroAutomatico, Boolean)(AddressOf ProcesoContabilizacion.TipoRemesaBancoAEfectosClientes, data, services)
        End If
    End Function

    <Task()> Public Shared Function EsAnticipo(ByVal data As DataPrcContabilizacionCobroAutomatico, ByVal services As ServiceProvider) As Boolean
        Return data.Anticipo
    End Function

End Class
