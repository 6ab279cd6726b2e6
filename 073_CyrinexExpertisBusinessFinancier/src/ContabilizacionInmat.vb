' Builds simulated and real accounting entries for a process that moves an element from intangible
' to material, using the PasoAMaterial entry type. SimulacionContable reads the process rows and
' the accounting template lines for type PasoInmaterial. For each template line it invokes, by
' name, one of the Cuenta* methods below. Every call shares one CrearApunteCCInfo, and each method
' changes it and returns entry rows built by ContabilizacionGeneral.AddCuenta. Option Compare Text
' makes string comparisons in this file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

<Transactional()> _
Public Class ContabilizacionInmat
    Inherits ContextBoundObject

#Region "Funciones de contabilización"

    ''' <summary>
    ''' Fills a CrearApunteInfo with only the entry type and hands the rows to
    ''' ContabilizacionGeneral.ADDApuntesGeneral. Because pTipoMensaje is passed on ByRef, whatever
    ''' the general routine writes to it reaches the caller.
    ''' </summary>
    Public Function ADDApuntes(ByVal dt As DataTable, ByRef pTipoMensaje As Integer) As DataTable

        Dim info As New CrearApunteInfo

        info.IDTipoApunte = BusinessEnum.enumdiarioTipoApunte.PasoAMaterial

        Return ContabilizacionGeneral.ADDApuntesGeneral(dt, pTipoMensaje, info)

    End Function


    ''' <summary>
    ''' Returns the simulated lines together with the exercises they were numbered in. When the view
    ''' has no rows for the process, the table comes back with only its columns and the exercise
    ''' vector is empty.
    ''' </summary>
    Public Overridable Function SimulacionContable(ByVal strIDProcess As String, _
                                                   ByVal pIDEjercicio As String, _
                                                   ByVal pFechaContabilizacion As Date, _
                                                   ByVal dtParams As DataTable) As CrearSimulacionInfo

        Dim dtSimulacion As New DataTable
        ContabilizacionGeneral.ContabilizacionIniCamposDT(dtSimulacion)
        Dim dt As DataTable


        ' An empty array with upper bound -1, so the ReDim below grows it to exactly one element.
        Dim pVector(-1) As String

        Dim de As New Engine.BE.DataEngine
        dt = de.Filter("vNegSimulacionContablePasoInmaterial", New Engine.FilterItem("IdProcess", Engine.FilterOperator.Equal, strIDProcess))

        Dim PParams As New Engine.BusinessData()

        ' dtParams must have at least one row with these four columns; Rows(0) throws on an empty
        ' table.
        PParams.Add("FechaBaja", dtParams.Rows(0).Item("FechaBaja"))
        PParams.Add("IDEjercicioBaja", dtParams.Rows(0).Item("IDEjercicioBaja"))
        PParams.Add("IDElementoNuevo", dtParams.Rows(0).Item("IDElementoNuevo"))
        PParams.Add("IDElementoAntiguo", dtParams.Rows(0).Item("IDElementoAntiguo"))

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            Dim dtAdd As DataTable

            Dim NFactura As String
            Dim IDCContable As String

            If Not PParams Is Nothing AndAlso PParams.Count > 0 Then
                NFactura = PParams("NFactura")
                IDCContable = PParams("IDCContable")
            End If

            Dim moneda As New General.Moneda
            Dim infoCrearApunte As New CrearApunteCCInfo

            ' Each lookup runs as a task through ProcessServer with a fresh ServiceProvider and
            ' Date.MinValue as the date. Both the decimals for currency A and the CambioB rate
            ' come from the MonedaA result.
            infoCrearApunte.intdecimalesimpA = ProcessServer.ExecuteTask(Of Date, General.MonedaInfo)(AddressOf moneda.MonedaA, Date.MinValue, New ServiceProvider).NDecimalesImporte
            infoCrearApunte.intdecimalesimpB = ProcessServer.ExecuteTask(Of Date, General.MonedaInfo)(AddressOf moneda.MonedaB, Date.MinValue, New ServiceProvider).NDecimalesImporte
            infoCrearApunte.CambioB = ProcessServer.ExecuteTask(Of Date, General.MonedaInfo)(AddressOf moneda.MonedaA, Date.MinValue, New ServiceProvider).CambioB

            infoCrearApunte.IDEjercicio = pIDEjercicio
            infoCrearApunte.IDTipoApunte = BusinessEnum.enumdiarioTipoApunte.PasoAMaterial

            If Not PParams Is Nothing AndAlso PParams.Count > 0 Then
                infoCrearApunte.FechaBaja = PParams("FechaBaja")
                infoCrearApunte.IDElementoAntiguo = PParams("IDElementoAntiguo")
                infoCrearApunte.IDElementoNuevo = PParams("IDElementoNuevo")

                ' The exercise of the disposal replaces pIDEjercicio. If it is null,
                ' pIDEjercicio is kept.
                infoCrearApunte.IDEjercicio = Nz(PParams("IDEjercicioBaja"), pIDEjercicio)
                ' The entry date is the disposal date, and CuentaFC/CuentaFondo keep it because
                ' they only fall back to today when it is null.
                infoCrearApunte.FechaApunte = PParams("FechaBaja")
            End If

            Dim svrProviderContas As New Engine.BE.BusinessProcesses.ServiceProvider


            ' Only one exercise is recorded, however many process rows follow, because every entry
            ' number below is drawn from that same exercise.
            ReDim Preserve pVector(UBound(pVector) + 1)
            pVector(UBound(pVector)) = Nz(infoCrearApunte.IDEjercicio, pIDEjercicio)
            Dim intNAsiento As Integer
            Dim Filter As Engine.Filter
            Dim dtConfContable As DataTable

            Dim row As System.Data.DataRow
            For Each row In dt.Rows


                ' One new entry number per process row. Every template line produced for that row
                ' shares it, so two process rows give two entries.
                intNAsiento = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, Nz(infoCrearApunte.IDEjercicio, pIDEjercicio), svrProviderContas)


                'lee la configuración de los apuntes contables
                Filter = New Engine.Filter

                ' Only active template lines (Seleccion not 0) of this type are read, ordered by
                ' Secuencia so the lines are generated in sequence order. The same query runs
                ' again for each process row.
                Filter.Add("Tipo", Engine.FilterOperator.Equal, "PasoInmaterial", Engine.FilterType.String)
                Filter.Add("Seleccion", Engine.FilterOperator.NotEqual, 0)

                dtConfContable = de.Filter("tbPlantillaContabilizacion", Filter, "Secuencia")

                If Not IsNothing(dtConfContable) AndAlso dtConfContable.Rows.Count > 0 Then


                    For Each rowConfig As DataRow In dtConfContable.Rows
                        ' These four fields are reset for every template line. Fields the called
                        ' method sets, such as ImporteApunteA/B or NDocumento, carry over into the
                        ' next call because infoCrearApunte is one shared object.
                        infoCrearApunte.NAsiento = intNAsiento
                        infoCrearApunte.DescApunte = rowConfig("DescApunte") & String.Empty
                        infoCrearApunte.IDCContable = rowConfig("IDCContable") & String.Empty
                        infoCrearApunte.DH = rowConfig("DH")

                        ' IDMetodo must name a public method of this class taking (String,
                        ' CrearApunteCCInfo) and returning a DataTable, for example CuentaFC or
                        ' CuentaFondoNuevo. A name that does not match fails at run time.
                        dtAdd = CallByName(Me, CStr(rowConfig("IDMetodo")), CallType.Method, strIDProcess, infoCrearApunte)
                        ContabilizacionGeneral.ContabilizacionADDDT(dtSimulacion, dtAdd)

                    Next
                End If


            Next

        End If

        Dim objCrearSimulacionInfo As New CrearSimulacionInfo
        objCrearSimulacionInfo.dtSimulacion = dtSimulacion
        objCrearSimulacionInfo.VectorEjercicio = pVector

        Return objCrearSimulacionInfo

    End Function


    ''' <summary>
    ''' Builds the lines for the old element from the FC link view. With several rows the element's
    ''' revalued total is split across them in proportion to each row's ImporteA/ImporteB.
    ''' </summary>
    Public Overridable Function CuentaFC(ByVal strIDProcess As String, ByVal pInfo As CrearApunteCCInfo) As DataTable

        Dim Filter As New Engine.Filter
        Dim dtSource As DataTable

        Filter.Add("IDElemento", Engine.FilterOperator.Equal, pInfo.IDElementoAntiguo)
        Filter.Add("IDProcess", Engine.FilterOperator.Equal, strIDProcess)
        Dim de As New Engine.BE.DataEngine
        dtSource = de.Filter("NegEnlaceContablePasoInmaterialFC", Filter)

        If Not dtSource Is Nothing AndAlso dtSource.Rows.Count > 0 Then
            Dim sCCOrigen As String

            If dtSource.Rows.Count > 1 Then

                Dim FactorImporteBaseA As Double

                Dim FactorImporteBaseB As Double

                'Obtiene Factor
                For Each row As DataRow In dtSource.Rows
                    ' The running total is rounded before each rounded row amount is added, so the
                    ' factor is the sum of the rounded amounts.
                    FactorImporteBaseA = xRound(FactorImporteBaseA, pInfo.intDecimalesImpA) + xRound(CDbl(row("ImporteA")), pInfo.intDecimalesImpA)
                    FactorImporteBaseB = xRound(FactorImporteBaseB, pInfo.intDecimalesImpB) + xRound(CDbl(row("ImporteB")), pInfo.intDecimalesImpB)
                Next

                For Each row As DataRow In dtSource.Rows
                    ' Each row's share of the revalued total. Example: ImporteA 300 and 100 give a
                    ' factor of 400; with ValorTotalRevalElementoA 1000 the rows become
                    ' 300*1000/400 = 750 and 100*1000/400 = 250.
                    row("ImporteA") = xRound(CDbl(row("ImporteA") * row("ValorTotalRevalElementoA") / FactorImporteBaseA), pInfo.intDecimalesImpA)
                    row("ImporteB") = xRound(CDbl(row("ImporteB") * row("ValorTotalRevalElementoB") / FactorImporteBaseB), pInfo.intDecimalesImpB)
                Next
            Else
                ' A single row takes the whole revalued total as its amount.
                dtSource.Rows(0).Item("ImporteA") = xRound(CDbl(dtSource.Rows(0).Item("ValorTotalRevalElementoA")), pInfo.intDecimalesImpA)
                dtSource.Rows(0).Item("ImporteB") = xRound(CDbl(dtSource.Rows(0).Item("ValorTotalRevalElementoB")), pInfo.intDecimalesImpB)
            End If


            Dim dr As DataRow

            Dim dt As New DataTable
            ContabilizacionGeneral.ContabilizacionIniCamposDT(dt)

            For Each drConcepto As DataRow In dtSource.Rows

                ' The leasing account wins, then the row's own account, then whatever account
                ' pInfo already holds.
                If Length(drConcepto("CCNominalLeasing")) > 0 Then
                    sCCOrigen = drConcepto("CCNominalLeasing")
                ElseIf Length(drConcepto("CContable")) > 0 Then
                    sCCOrigen = drConcepto("CContable")
                Else
                    sCCOrigen = pInfo.IDCContable
                End If

                ' Overwriting pInfo means the fallback for the next row is the account chosen for
                ' this row, not the one from the template line.
                pInfo.IDCContable = sCCOrigen

                pInfo.FechaApunte = Nz(pInfo.FechaApunte, Date.Today)
                pInfo.ImporteApunteA = xRound(CDbl(drConcepto("ImporteA")), pInfo.intDecimalesImpA)
                pInfo.ImporteApunteB = xRound(CDbl(drConcepto("ImporteB")), pInfo.intDecimalesImpB)

                ' The text from the previous row is fed back into TextoApunte, so with several
                ' rows each description is built on the one before.
                pInfo.DescApunte = ContabilizacionGeneral.TextoApunte(pInfo.DescApunte, dtSource)

                pInfo.NDocumento = pInfo.IDElementoAntiguo

                ' Only the first row returned by AddCuenta is used. Its values are copied through
                ' ItemArray because a DataRow that belongs to one table cannot be added to
                ' another.
                dr = ContabilizacionGeneral.AddCuenta(pInfo).Rows(0)
                dt.Rows.Add(dr.ItemArray)

            Next

            Return dt

        Else
            ' With no link rows no lines are produced, and the caller receives Nothing rather than
            ' an empty table.
            Return Nothing
        End If


    End Function

    ''' <summary>
    ''' Same proration as CuentaFC but for the new element. The account comes only from CContable,
    ''' with no leasing account, and the document number is the new element.
    ''' </summary>
    Public Overridable Function CuentaFCNuevo(ByVal strIDProcess As String, ByVal pInfo As CrearApunteCCInfo) As DataTable

        Dim Filter As New Engine.Filter
        Dim dtSource As DataTable

        Filter.Add("IDElemento", Engine.FilterOperator.Equal, pInfo.IDElementoNuevo)
        Filter.Add("IDProcess", Engine.FilterOperator.Equal, strIDProcess)
        Dim de As New Engine.BE.DataEngine
        dtSource = de.Filter("NegEnlaceContablePasoInmaterialFC", Filter)

        If Not dtSource Is Nothing AndAlso dtSource.Rows.Count > 0 Then

            If dtSource.Rows.Count > 1 Then

                Dim FactorImporteBaseA As Double

                Dim FactorImporteBaseB As Double

                'Obtiene Factor
                For Each row As DataRow In dtSource.Rows
                    FactorImporteBaseA = xRound(FactorImporteBaseA, pInfo.intDecimalesImpA) + xRound(CDbl(row("ImporteA")), pInfo.intDecimalesImpA)
                    FactorImporteBaseB = xRound(FactorImporteBaseB, pInfo.intDecimalesImpB) + xRound(CDbl(row("ImporteB")), pInfo.intDecimalesImpB)
                Next

                For Each row As DataRow In dtSource.Rows
                    row("ImporteA") = xRound(CDbl(row("ImporteA") * row("ValorTotalRevalElementoA") / FactorImporteBaseA), pInfo.intDecimalesImpA)
                    row("ImporteB") = xRound(CDbl(row("ImporteB") * row("ValorTotalRevalElementoB") / FactorImporteBaseB), pInfo.intDecimalesImpB)
                Next
            Else
                dtSource.Rows(0).Item("ImporteA") = xRound(CDbl(dtSource.Rows(0).Item("ValorTotalRevalElementoA")), pInfo.intDecimalesImpA)
                dtSource.Rows(0).Item("ImporteB") = xRound(CDbl(dtSource.Rows(0).Item("ValorTotalRevalElementoB")), pInfo.intDecimalesImpB)
            End If

            Dim dr As DataRow
            Dim dt As New DataTable
            ContabilizacionGeneral.ContabilizacionIniCamposDT(dt)

            For Each drConcepto As DataRow In dtSource.Rows
                ' A null CContable keeps the account already in pInfo, which after the first row
                ' is the previous row's account.
                pInfo.IDCContable = Nz(drConcepto("CContable"), pInfo.IDCContable)

                pInfo.FechaApunte = Nz(pInfo.FechaApunte, Date.Today)
                pInfo.ImporteApunteA = xRound(CDbl(drConcepto("ImporteA")), pInfo.intDecimalesImpA)
                pInfo.ImporteApunteB = xRound(CDbl(drConcepto("ImporteB")), pInfo.intDecimalesImpB)

                pInfo.DescApunte = ContabilizacionGeneral.TextoApunte(pInfo.DescApunte, dtSource)

                pInfo.NDocumento = pInfo.IDElementoNuevo

                dr = ContabilizacionGeneral.AddCuenta(pInfo).Rows(0)
                dt.Rows.Add(dr.ItemArray)
            Next

            Return dt

        Else
            Return Nothing
        End If


    End Function

    ''' <summary>
    ''' Produces one accumulated-amortization line for the old element from the non-FC link view,
    ''' using only its first row.
    ''' </summary>
    Public Overridable Function CuentaFondo(ByVal strIDProcess As String, ByVal pInfo As CrearApunteCCInfo) As DataTable

        Dim Filter As New Engine.Filter
        Dim dtSource As DataTable

        Filter.Add("IDElemento", Engine.FilterOperator.Equal, pInfo.IDElementoAntiguo)
        Filter.Add("IDProcess", Engine.FilterOperator.Equal, strIDProcess)
        Dim de As New Engine.BE.DataEngine
        dtSource = de.Filter("NegEnlaceContablePasoInmaterial", Filter)

        If Not dtSource Is Nothing AndAlso dtSource.Rows.Count > 0 Then
            ' Only the currency A amortized value is tested. When it is zero or null no line is
            ' made and Nothing is returned, even if the B value is non-zero.
            If Nz(dtSource.Rows(0).Item("ValorAmortizadoElementoA"), 0) <> 0 Then
                ' The amortization fund account replaces the template account only when it is not
                ' null.
                pInfo.IDCContable = Nz(dtSource.Rows(0).Item("CCFondoAmortiz"), pInfo.IDCContable)

                pInfo.FechaApunte = Nz(pInfo.FechaApunte, Date.Today)
                pInfo.ImporteApunteA = xRound(CDbl(dtSource.Rows(0).Item("ValorAmortizadoElementoA")), pInfo.intDecimalesImpA)
                pInfo.ImporteApunteB = xRound(CDbl(dtSource.Rows(0).Item("ValorAmortizadoElementoB")), pInfo.intDecimalesImpB)

                pInfo.DescApunte = ContabilizacionGeneral.TextoApunte(pInfo.DescApunte, dtSource)

                pInfo.NDocumento = pInfo.IDElementoAntiguo

                Dim dt As DataTable = ContabilizacionGeneral.AddCuenta(pInfo)
                Return dt
            End If
        End If
        Return Nothing


    End Function

    ''' <summary>
    ''' Mirror of CuentaFondo for the new element, with the new element's ID as the document number.
    ''' </summary>
    Public Overridable Function CuentaFondoNuevo(ByVal strIDProcess As String, ByVal pInfo As CrearApunteCCInfo) As DataTable

        Dim Filter As New Engine.Filter
        Dim dtSource As DataTable

        Filter.Add("IDElemento", Engine.FilterOperator.Equal, pInfo.IDElementoNuevo)
        Filter.Add("IDProcess", Engine.FilterOperator.Equal, strIDProcess)
        Dim de As New Engine.BE.DataEngine
        dtSource = de.Filter("NegEnlaceContablePasoInmaterial", Filter)

        If Not dtSource Is Nothing AndAlso dtSource.Rows.Count > 0 Then
            ' As in CuentaFondo, a zero or null currency A amortized value yields Nothing.
            If Nz(dtSource.Rows(0).Item("ValorAmortizadoElementoA"), 0) <> 0 Then
                pInfo.IDCContable = Nz(dtSource.Rows(0).Item("CCFondoAmortiz"), pInfo.IDCContable)

                pInfo.FechaApunte = Nz(pInfo.FechaApunte, Date.Today)
                pInfo.ImporteApunteA = xRound(CDbl(dtSource.Rows(0).Item("ValorAmortizadoElementoA")), pInfo.intDecimalesImpA)
                pInfo.ImporteApunteB = xRound(CDbl(dtSource.Rows(0).Item("ValorAmortizadoElementoB")), pInfo.intDecimalesImpB)

                pInfo.DescApunte = ContabilizacionGeneral.TextoApunte(pInfo.DescApunte, dtSource)

                pInfo.NDocumento = pInfo.IDElementoNuevo

                Dim dt As DataTable = ContabilizacionGeneral.AddCuenta(pInfo)
                Return dt
            End If
        End If
        Return Nothing
    End Function

#End Region


End Class
