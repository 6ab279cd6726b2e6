' Builds a closing journal entry for a tax declaration from an AsientoCab header by running a
' fixed chain of tasks over one DocumentoAsientoContable. Four tasks read rows from views filtered
' by declaration year and number and add one posting per non-zero row, and an optional
' compensation posting follows. A final posting goes to a debtor or creditor account, and the
' document is then handed to AñadirAResultado. The tasks share one running balance,
' ImpSoporReperA/B on the AsientoCabCierreIVA header: the two supported tasks add to it, the two
' charged tasks subtract from it, AjusteCompensacion adds the compensation, and the final postings
' read its sign. Every task casts the header to AsientoCabCierreIVA, so the header must be of that
' type.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Public Class PrcCrearAsientoCierreIVA
    Inherits Process(Of AsientoCab)

    ''' <summary>
    ''' The order of the tasks carries the logic, because the balance is only complete once all four
    ''' row tasks have run. CuentaAjuste reads it, so it must stay after them, and AñadirAResultado
    ''' must stay last so the result holds every posting.
    ''' </summary>
    Public Overrides Sub RegisterTasks()
        ' This first task turns the AsientoCab input into the DocumentoAsientoContable that every
        ' later task takes and fills.
        AddTask(Of AsientoCab, DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.CrearDocumentoAsientoContable)

        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaSoportado)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaSoportadoIntrastat)

        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaRepercutido)
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaRepercutidoIntrastat)

        ' CuentaCompensar posts the compensation amount but leaves the balance unchanged. The
        ' balance itself is adjusted later, inside CuentaAjuste.
        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaCompensar)

        AddTask(Of DocumentoAsientoContable)(AddressOf CuentaAjuste)

        AddTask(Of DocumentoAsientoContable)(AddressOf ProcesoContabilizacion.AñadirAResultado)
    End Sub

    ''' <summary>
    ''' Each row task uses this filter to restrict its view to one declaration. If the header is not
    ''' an AsientoCabCierreIVA, the CType cast throws InvalidCastException and the task stops.
    ''' </summary>
    <Task()> Public Shared Function GetFiltroCierreIVA(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider) As Filter
        Dim ft As New Filter
        ft.Add(New NumberFilterItem("AñoDeclaracionIVA", CType(Doc.AsientoCabecera, AsientoCabCierreIVA).AñoDeclaracion))
        ft.Add(New NumberFilterItem("NDeclaracionIVA", CType(Doc.AsientoCabecera, AsientoCabCierreIVA).NumeroDeclaracion))
        Return ft
    End Function

    <Task()> Public Shared Sub CuentaSoportado(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        ' The template is looked up by key and group. If none is found, the whole task does
        ' nothing: no postings are made and the balance stays as it was.
        Dim dtpl As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaSoportado", "CierreIVA")
        Dim plant As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dtpl, services)

        If Not plant Is Nothing Then
            Dim mcache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MantenerMNA As MonedaInfo = mcache.MonedaA
            Dim MantenerMNB As MonedaInfo = mcache.MonedaB

            Dim fieldselect As Filter = ProcessServer.ExecuteTask(Of DocumentoAsientoContable, Filter)(AddressOf GetFiltroCierreIVA, Doc, services)
            ' The view is expected to return ImporteIvaA, ImporteIvaB and IDCContable for each
            ' row.
            Dim dt As DataTable = New DataEngine().Filter("vNegEnlaceContableCierreIVASoportado", fieldselect)

            For Each dr As DataRow In dt.Rows
                ' A row is skipped when its currency-A amount is null or zero. Only the A amount
                ' is tested, so a row with A = 0 is skipped whatever its B amount is.
                If Nz(dr("ImporteIvaA"), 0) <> 0 Then
                    'Crear el apunte
                    Dim Apte As New Apunte
                    Apte.IDEjercicio = Doc.AsientoCabecera.IDEjercicio
                    ' The account on the row takes precedence. The template account is used only
                    ' when the row's account is null or empty.
                    If Length(dr("IDCContable")) > 0 Then
                        Apte.IDCContable = dr("IDCContable")
                    Else
                        Apte.IDCContable = plant.IDCContable
                    End If
                    ' Each amount is rounded to the decimal count of its own currency, A or B,
                    ' before it is posted or added to the balance.
                    Apte.ImporteApunteA = xRound(Nz(dr("ImporteIvaA"), 0), MantenerMNA.NDecimalesImporte)
                    Apte.ImporteApunteB = xRound(Nz(dr("ImporteIvaB"), 0), MantenerMNB.NDecimalesImporte)
                    Apte.DescApunte = Doc.AsientoCabecera.DescApunte
                    Apte.DescApunte &= " " & plant.DescApunte
                    ' Trim drops the joining space when the header or template description is
                    ' empty, so no stray blank is left.
                    Apte.DescApunte = Trim(Apte.DescApunte)
                    ' The debit or credit side comes from the template rather than from the sign
                    ' of the amount.
                    Apte.DH = plant.DH
                    Apte.NDocumento = CType(Doc.AsientoCabecera, AsientoCabCierreIVA).NDocumento
                    ' Supported amounts increase the balance, and the sum is rounded again so the
                    ' total keeps the currency's decimals. For example, supported 1500 and charged
                    ' 1000 leave a balance of +500.
                    CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA = xRound(CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA + Apte.ImporteApunteA, MantenerMNA.NDecimalesImporte)
                    CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperB = xRound(CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperB + Apte.ImporteApunteB, MantenerMNB.NDecimalesImporte)

                    Dim dtcrearapunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apte)
                    ' CrearApunteEnDocumento adds the finished posting to Doc, once per qualifying
                    ' row.
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dtcrearapunte, services)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' This task works the same way as CuentaSoportado, but it reads the Intrastat view and its
    ''' ImpIntrastatA/B columns. It also adds to the balance.
    ''' </summary>
    <Task()> Public Shared Sub CuentaSoportadoIntrastat(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim dtpl As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaSoportadoIntrastat", "CierreIVA")
        Dim plant As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dtpl, services)

        If Not plant Is Nothing Then
            Dim mcache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MantenerMNA As MonedaInfo = mcache.MonedaA
            Dim MantenerMNB As MonedaInfo = mcache.MonedaB

            Dim fieldselect As Filter = ProcessServer.ExecuteTask(Of DocumentoAsientoContable, Filter)(AddressOf GetFiltroCierreIVA, Doc, services)
            Dim dt As DataTable = New DataEngine().Filter("vNegEnlaceContableCierreIVASoportadoIntrastat", fieldselect)

            For Each dr As DataRow In dt.Rows
                ' Rows are filtered on ImpIntrastatA, not ImporteIvaA, because this view exposes
                ' the amount under that column name.
                If Nz(dr("ImpIntrastatA"), 0) <> 0 Then
                    'Crear el apunte
                    Dim Apte As New Apunte
                    Apte.IDEjercicio = Doc.AsientoCabecera.IDEjercicio
                    If Length(dr("IDCContable")) > 0 Then
                        Apte.IDCContable = dr("IDCContable")
                    Else
                        Apte.IDCContable = plant.IDCContable
                    End If
                    Apte.ImporteApunteA = xRound(Nz(dr("ImpIntrastatA"), 0), MantenerMNA.NDecimalesImporte)
                    Apte.ImporteApunteB = xRound(Nz(dr("ImpIntrastatB"), 0), MantenerMNB.NDecimalesImporte)
                    Apte.DescApunte = Doc.AsientoCabecera.DescApunte
                    Apte.DescApunte &= " " & plant.DescApunte
                    Apte.DescApunte = Trim(Apte.DescApunte)
                    Apte.DH = plant.DH
                    Apte.NDocumento = CType(Doc.AsientoCabecera, AsientoCabCierreIVA).NDocumento
                    ' Intrastat supported amounts add to the same shared balance as the ordinary
                    ' supported amounts.
                    CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA = xRound(CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA + Apte.ImporteApunteA, MantenerMNA.NDecimalesImporte)
                    CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperB = xRound(CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperB + Apte.ImporteApunteB, MantenerMNB.NDecimalesImporte)

                    Dim dtcrearapunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apte)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dtcrearapunte, services)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' This task mirrors CuentaSoportado but reads the charged view and subtracts from the balance
    ''' instead of adding to it.
    ''' </summary>
    <Task()> Public Shared Sub CuentaRepercutido(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim dtpl As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaRepercutido", "CierreIVA")
        Dim plant As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dtpl, services)

        If Not plant Is Nothing Then
            Dim mcache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MantenerMNA As MonedaInfo = mcache.MonedaA
            Dim MantenerMNB As MonedaInfo = mcache.MonedaB

            Dim fieldselect As Filter = ProcessServer.ExecuteTask(Of DocumentoAsientoContable, Filter)(AddressOf GetFiltroCierreIVA, Doc, services)
            Dim dt As DataTable = New DataEngine().Filter("vNegEnlaceContableCierreIVARepercutido", fieldselect)

            For Each dr As DataRow In dt.Rows
                If Nz(dr("ImporteIvaA"), 0) <> 0 Then
                    'Crear el apunte
                    Dim Apte As New Apunte
                    Apte.IDEjercicio = Doc.AsientoCabecera.IDEjercicio
                    If Length(dr("IDCContable")) > 0 Then
                        Apte.IDCContable = dr("IDCContable")
                    Else
                        Apte.IDCContable = plant.IDCContable
                    End If
                    Apte.ImporteApunteA = xRound(Nz(dr("ImporteIvaA"), 0), MantenerMNA.NDecimalesImporte)
                    Apte.ImporteApunteB = xRound(Nz(dr("ImporteIvaB"), 0), MantenerMNB.NDecimalesImporte)
                    Apte.DescApunte = Doc.AsientoCabecera.DescApunte
                    Apte.DescApunte &= " " & plant.DescApunte
                    Apte.DescApunte = Trim(Apte.DescApunte)
                    Apte.DH = plant.DH
                    Apte.NDocumento = CType(Doc.AsientoCabecera, AsientoCabCierreIVA).NDocumento
                    ' Charged amounts reduce the balance. For example, supported 1000 and charged
                    ' 1500 leave ImpSoporReperA at -500, which HaciendaAcreedora later posts as
                    ' 500 on the H side.
                    CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA = xRound(CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA - Apte.ImporteApunteA, MantenerMNA.NDecimalesImporte)
                    CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperB = xRound(CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperB - Apte.ImporteApunteB, MantenerMNB.NDecimalesImporte)
                    Dim dtcrearapunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apte)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dtcrearapunte, services)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' This task mirrors CuentaRepercutido but reads the charged Intrastat view and its
    ''' ImpIntrastatA/B columns.
    ''' </summary>
    <Task()> Public Shared Sub CuentaRepercutidoIntrastat(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        Dim dtpl As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaRepercutidoIntrastat", "CierreIVA")
        Dim plant As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dtpl, services)

        If Not plant Is Nothing Then
            Dim mcache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MantenerMNA As MonedaInfo = mcache.MonedaA
            Dim MantenerMNB As MonedaInfo = mcache.MonedaB

            Dim fieldselect As Filter = ProcessServer.ExecuteTask(Of DocumentoAsientoContable, Filter)(AddressOf GetFiltroCierreIVA, Doc, services)
            Dim dt As DataTable = New DataEngine().Filter("vNegEnlaceContableCierreIVARepercutidoIntrastat", fieldselect)

            For Each dr As DataRow In dt.Rows
                If Nz(dr("ImpIntrastatA"), 0) <> 0 Then
                    'Crear el apunte
                    Dim Apte As New Apunte
                    Apte.IDEjercicio = Doc.AsientoCabecera.IDEjercicio
                    If Length(dr("IDCContable")) > 0 Then
                        Apte.IDCContable = dr("IDCContable")
                    Else
                        Apte.IDCContable = plant.IDCContable
                    End If
                    Apte.ImporteApunteA = xRound(Nz(dr("ImpIntrastatA"), 0), MantenerMNA.NDecimalesImporte)
                    Apte.ImporteApunteB = xRound(Nz(dr("ImpIntrastatB"), 0), MantenerMNB.NDecimalesImporte)
                    Apte.DescApunte = Doc.AsientoCabecera.DescApunte
                    Apte.DescApunte &= " " & plant.DescApunte
                    Apte.DescApunte = Trim(Apte.DescApunte)
                    Apte.DH = plant.DH
                    Apte.NDocumento = CType(Doc.AsientoCabecera, AsientoCabCierreIVA).NDocumento
                    ' Intrastat charged amounts are subtracted from the same balance as ordinary
                    ' charged amounts.
                    CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA = xRound(CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA - Apte.ImporteApunteA, MantenerMNA.NDecimalesImporte)
                    CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperB = xRound(CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperB - Apte.ImporteApunteB, MantenerMNB.NDecimalesImporte)

                    Dim dtcrearapunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apte)
                    ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dtcrearapunte, services)
                End If
            Next
        End If

    End Sub

    <Task()> Public Shared Sub CuentaCompensar(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ' The posting is made only when compensation is switched on and the amount is strictly
        ' positive, so a zero or negative ImporteCompensar produces nothing.
        If CType(Doc.AsientoCabecera, AsientoCabCierreIVA).Compensar AndAlso CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImporteCompensar > 0 Then
            Dim dtpl As New ProcesoContabilizacion.DataGetInfoPlantilla("CuentaCompensar", "CierreIVA")
            Dim plant As ApuntePlantillaInfo = ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataGetInfoPlantilla, ApuntePlantillaInfo)(AddressOf ProcesoContabilizacion.GetInfoPlantilla, dtpl, services)
            If Not plant Is Nothing Then
                Dim mcache As MonedaCache = services.GetService(Of MonedaCache)()
                Dim MantenerMN As MonedaInfo = mcache.MonedaA
                Dim Apte As New Apunte
                Apte.IDEjercicio = Doc.AsientoCabecera.IDEjercicio
                ' The account comes from Parametro, not from the template, and is the same debtor
                ' account HaciendaDeudora uses. Only the side and description come from the
                ' template.
                Apte.IDCContable = New Parametro().CContableDeudoraEnLiquidacionIVA()
                Apte.DescApunte = Doc.AsientoCabecera.DescApunte
                ' Unlike the row tasks, this description is not trimmed.
                Apte.DescApunte &= " " & plant.DescApunte
                Apte.DH = plant.DH
                Apte.NDocumento = CType(Doc.AsientoCabecera, AsientoCabCierreIVA).NDocumento
                ' ImporteCompensar is read as a currency-A amount. MantenimientoValoresImporteAyB
                ' derives both the A and B amounts from it using currency A's ID and exchange
                ' rates.
                Dim oVal As New ValoresAyB(CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImporteCompensar, MantenerMN.ID, MantenerMN.CambioA, MantenerMN.CambioB)
                Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oVal, services)
                Apte.ImporteApunteA = fImp.ImporteA
                Apte.ImporteApunteB = fImp.ImporteB

                Dim dtcrearapunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apte)
                ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dtcrearapunte, services)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The three steps must run in this order because the adjustment can change the sign of the
    ''' balance before it is read. Since the balance is either above zero, below zero or exactly
    ''' zero, at most one of the two final postings is created, and a zero balance creates neither.
    ''' </summary>
    <Task()> Public Shared Sub CuentaAjuste(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf AjusteCompensacion, Doc, services)
        ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf HaciendaDeudora, Doc, services)
        ProcessServer.ExecuteTask(Of DocumentoAsientoContable)(AddressOf HaciendaAcreedora, Doc, services)
    End Sub
    <Task()> Public Shared Sub AjusteCompensacion(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ' Compensation is applied only when the balance is negative. A positive or zero balance is
        ' left as it is even when compensation is on.
        If CType(Doc.AsientoCabecera, AsientoCabCierreIVA).Compensar AndAlso CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA < 0 AndAlso CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImporteCompensar > 0 Then

            Dim mcache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MantenerMN As MonedaInfo = mcache.MonedaA
            Dim oVal As New ValoresAyB(CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImporteCompensar, MantenerMN.ID, MantenerMN.CambioA, MantenerMN.CambioB)
            ' The compensation amount is converted to A and B the same way as in CuentaCompensar,
            ' so the amount added here matches that posting.
            Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oVal, services)
            Dim ImporteA As Double = fImp.ImporteA
            Dim ImporteB As Double = fImp.ImporteB

            ' The sum is not rounded here. The result can change sign: for example, -300 plus a
            ' compensation of 500 gives +200, which then produces a debtor posting of 200 instead
            ' of a creditor posting.
            CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA += ImporteA
            CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperB += ImporteB
        End If
    End Sub

    <Task()> Public Shared Sub HaciendaDeudora(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ' A positive balance produces a debit to the debtor account. For example, a balance of
        ' +500 becomes a posting of 500 on the D side.
        If CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA > 0 Then
            Dim mcache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MantenerMN As MonedaInfo = mcache.MonedaA
            Dim Apte As New Apunte
            Apte.IDEjercicio = Doc.AsientoCabecera.IDEjercicio
            Apte.IDCContable = New Parametro().CContableDeudoraEnLiquidacionIVA()
            Apte.DescApunte = Doc.AsientoCabecera.DescApunte
            ' The description appends the declaration number and year to the header description,
            ' with no template text and no trimming.
            Apte.DescApunte &= " H.P. Deudor IVA: (" & CType(Doc.AsientoCabecera, AsientoCabCierreIVA).NumeroDeclaracion & " :" & CType(Doc.AsientoCabecera, AsientoCabCierreIVA).AñoDeclaracion & ")"
            Apte.DH = "D"
            ' Only the A balance is passed in. The B amount is derived again from currency A's
            ' rates rather than taken from ImpSoporReperB.
            Dim oVal As New ValoresAyB(CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA, MantenerMN.ID, MantenerMN.CambioA, MantenerMN.CambioB)
            Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oVal, services)
            Apte.ImporteApunteA = fImp.ImporteA
            Apte.ImporteApunteB = fImp.ImporteB
            Apte.NDocumento = CType(Doc.AsientoCabecera, AsientoCabCierreIVA).NDocumento

            Dim dtcrearapunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apte)
            ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dtcrearapunte, services)
        End If
    End Sub

    <Task()> Public Shared Sub HaciendaAcreedora(ByVal Doc As DocumentoAsientoContable, ByVal services As ServiceProvider)
        ' A negative balance produces a credit to the creditor account taken from Parametro.
        If CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA < 0 Then
            Dim mcache As MonedaCache = services.GetService(Of MonedaCache)()
            Dim MantenerMN As MonedaInfo = mcache.MonedaA
            Dim Apte As New Apunte
            Apte.IDEjercicio = Doc.AsientoCabecera.IDEjercicio
            Apte.IDCContable = New Parametro().CContableAcreedoraEnLiquidacionIVA()
            Apte.DescApunte = Doc.AsientoCabecera.DescApunte
            Apte.DescApunte &= " H.P. Acreedor IVA: (" & CType(Doc.AsientoCabecera, AsientoCabCierreIVA).NumeroDeclaracion & " :" & CType(Doc.AsientoCabecera, AsientoCabCierreIVA).AñoDeclaracion & ")"
            Apte.DH = "H"
            ' The balance is negated so the posting carries a positive amount on the H side. For
            ' example, -300 is posted as 300.
            Dim oVal As New ValoresAyB(-1 * CType(Doc.AsientoCabecera, AsientoCabCierreIVA).ImpSoporReperA, MantenerMN.ID, MantenerMN.CambioA, MantenerMN.CambioB)
            Dim fImp As fImporte = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, oVal, services)
            Apte.ImporteApunteA = fImp.ImporteA
            Apte.ImporteApunteB = fImp.ImporteB
            ' As in the other postings, the document number comes from the header, so every
            ' posting in the entry shares it.
            Apte.NDocumento = CType(Doc.AsientoCabecera, AsientoCabCierreIVA).NDocumento

            Dim dtcrearapunte As New ProcesoContabilizacion.DataCrearApunteEnDocumento(Doc, Apte)
            ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, dtcrearapunte, services)
        End If
    End Sub
End Class
