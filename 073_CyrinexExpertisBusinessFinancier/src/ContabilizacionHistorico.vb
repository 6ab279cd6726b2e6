' Builds and checks accounting entry rows held in DataTables. ContabilizacionIniCamposDT defines
' the entry-row schema, AddCuenta fills one row of it from a CrearApunteCCInfo, and
' ContabilizacionADDDT appends rows from one such table to another by column position, so all
' three depend on the same column order. ComprobarDescuadreAsiento reads stored entries and
' reports documents whose NAsiento groups do not balance. ADDApuntesGeneral splits a table by
' NAsiento and either hands each group to AddApuntePasoInmaterial or collects it into a returned
' table. Option Compare Text makes string comparisons in this file case-insensitive, so a DH of
' "d" is treated as "D".
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio


''' <summary>
''' Serializable carrier that groups a DataTable, an array of ejercicio strings and a message so
''' they can travel together as one object.
''' </summary>
<Serializable()> _
Public Class CrearSimulacionInfo
    Public dtSimulacion As DataTable
    Public VectorEjercicio() As String
    Public Mensaje As String
End Class

''' <summary>
''' Serializable input for AddCuenta describing one entry line. AddCuenta reads only the ejercicio,
''' NAsiento, account, dates, document, obra, concept, DH, the two amounts, Analitica, IDTipoApunte
''' and DescApunte.
''' </summary>
<Serializable()> _
Public Class CrearApunteCCInfo

    Public IDTipoApunte As enumDiarioTipoApunte
    Public IDEjercicio As String
    Public NAsiento As Integer
    Public IDDocumento As Integer

    Public IDObra As Integer

    Public IDCContable As String
    Public DescApunte As String
    Public DH As String
    Public FechaApunte As Date
    Public FechaValor As Date
    Public NDocumento As String
    Public NObra As String
    Public ImporteApunteA As Double
    Public ImporteApunteB As Double
    Public Analitica As Boolean
    Public intDecimalesImpA As Integer
    Public intDecimalesImpB As Integer
    Public CambioA As Double
    Public CambioB As Double
    Public FechaBaja As Date
    Public IDElementoNuevo As String
    Public IDElementoAntiguo As String
    Public Inmaterial As Boolean
    Public IDConcepto As String
    Public dtOrigen As DataTable
    Public DatosContabilizar As DataTable
    Public ApunteBanco As Boolean
    Public ImporteApunteBancoA As Double
    Public ImporteApunteBancoB As Double
    Public IDEjercicioAnterior As String
End Class


Friend Module ContabilizacionGeneral

#Region "Variables Modulo"
    ''' <summary>
    ''' Module fields live once per process, so every caller of these four properties reads and
    ''' writes the same values.
    ''' </summary>
    Private cdblImporteBancoA As Double
    Public Property ptImporteBancoA() As Double
        Get
            Return cdblImporteBancoA
        End Get
        Set(ByVal Value As Double)
            cdblImporteBancoA = Value
        End Set
    End Property

    Private cdblImporteBancoB As Double
    Public Property ptImporteBancoB() As Double
        Get
            Return cdblImporteBancoB
        End Get
        Set(ByVal Value As Double)
            cdblImporteBancoB = Value
        End Set
    End Property

    Private cblnApunteBanco As Boolean
    Public Property ptApunteBanco() As Boolean
        Get
            Return cblnApunteBanco
        End Get
        Set(ByVal value As Boolean)
            cblnApunteBanco = value
        End Set
    End Property

    Private cblnAgruparBanco As Boolean
    Public Property ptAgruparBanco() As Boolean
        Get
            Return cblnAgruparBanco
        End Get
        Set(ByVal value As Boolean)
            cblnAgruparBanco = value
        End Set
    End Property
#End Region

#Region "PUBLICO"
    ''' <summary>
    ''' Returns a new single-row table in the ContabilizacionIniCamposDT schema. Because dtApuntes
    ''' starts as Nothing, that call always builds a fresh table rather than reusing one.
    ''' </summary>
    Public Function AddCuenta(ByVal pInfo As CrearApunteCCInfo) As DataTable

        Dim drApunte As DataRow
        Dim dtApuntes As DataTable
        Dim oServicios As ServiceProvider


        Call ContabilizacionGeneral.ContabilizacionIniCamposDT(dtApuntes)

        drApunte = dtApuntes.NewRow
        drApunte("IDEjercicio") = pInfo.IDEjercicio
        drApunte("NAsiento") = pInfo.NAsiento
        drApunte("IDCContable") = pInfo.IDCContable


        drApunte("FechaApunte") = pInfo.FechaApunte


        ' #12:00:00 AM# is the default Date value, so an unset FechaValor, or one holding 1
        ' January 1899, falls back to FechaApunte.
        If (pInfo.FechaValor = #12:00:00 AM#) OrElse (pInfo.FechaValor = CDate("01/01/1899")) Then
            drApunte("FechaValor") = pInfo.FechaApunte

        Else
            drApunte("FechaValor") = pInfo.FechaValor

        End If
        drApunte("NDocumento") = pInfo.NDocumento
        ' IDDocumento, IDObra, NObra and IDConcepto are written only when they have a positive or
        ' non-empty value; otherwise the column stays DBNull.
        If pInfo.IDDocumento > 0 Then
            drApunte("IDDocumento") = pInfo.IDDocumento

        End If


        If pInfo.IDObra > 0 Then
            drApunte("IDObra") = pInfo.IDObra

        End If

        If Len(pInfo.NObra) > 0 Then
            drApunte("NObra") = pInfo.NObra

        End If

        If Len(pInfo.IDConcepto) > 0 Then
            drApunte("IDConcepto") = pInfo.IDConcepto

        End If

        drApunte("DH") = pInfo.DH
        drApunte("IDTipoApunte") = pInfo.IDTipoApunte

        ' Only "D" fills the ImpDebe columns; any other DH, including empty, is treated as the
        ' Haber side. Example: ImporteApunteA 100 with DH "H" gives ImpHaberA 100, ImpDebeA 0 and
        ' ImpApunteA -100, so ImpApunte is signed debit minus credit.
        If pInfo.DH = "D" Then
            drApunte("ImpDebeA") = pInfo.ImporteApunteA
            drApunte("ImpDebeB") = pInfo.ImporteApunteB
            drApunte("ImpApunteA") = pInfo.ImporteApunteA
            drApunte("ImpApunteB") = pInfo.ImporteApunteB
            drApunte("ImpHaberA") = 0
            drApunte("ImpHaberB") = 0
        Else
            drApunte("ImpHaberA") = pInfo.ImporteApunteA
            drApunte("ImpHaberB") = pInfo.ImporteApunteB
            drApunte("ImpApunteA") = -pInfo.ImporteApunteA
            drApunte("ImpApunteB") = -pInfo.ImporteApunteB
            drApunte("ImpDebeA") = 0
            drApunte("ImpDebeB") = 0
        End If
        drApunte("DescApunte") = pInfo.DescApunte
        ' CuentaAnalitica is resolved through PlanContable.CuentaAnalitica for the row's ejercicio
        ' and account only when Analitica is set; otherwise it stays DBNull.
        If pInfo.Analitica Then
            Dim op2 As New DataEjercicioPlan
            op2.IDEjercicio = pInfo.IDEjercicio
            op2.IDCContable = drApunte("IDCContable")
            oServicios = New ServiceProvider
            drApunte("CuentaAnalitica") = ProcessServer.ExecuteTask(Of DataEjercicioPlan, Boolean)(AddressOf PlanContable.CuentaAnalitica, op2, oServicios)
        End If

        dtApuntes.Rows.Add(drApunte)

        Return dtApuntes

    End Function
    ''' <summary>
    ''' Appends Value to a comma-separated list. Example: "" and "A" give "A"; "A" and "B" give
    ''' "A,B". Len treats Nothing as empty.
    ''' </summary>
    Public Function AddToList(ByVal strList As String, ByVal Value As String) As String

        If Len(strList) <> 0 Then
            strList = strList & "," & Value
        Else
            strList = Value
        End If
        Return strList
    End Function

    ''' <summary>
    ''' Returns a comma-separated list of IDDocumento values whose entries fail the checks below, or
    ''' Nothing when every group passes or no rows match strWhere.
    ''' </summary>
    Public Function ComprobarDescuadreAsiento(ByVal strWhere As String) As String

        Dim dtComprobar As DataTable
        Dim numImpDebe As Double
        Dim numImpHaber As Double
        Dim datDatosTrabajo As New DiarioContable
        Dim drFila As DataRow
        Dim lngIdDocumentoTemp As String, strDocuemntosDescuadrados As String
        Dim lngNAsientoTemp As Integer
        Dim TempFechaApunte As Date

        ' Sorting by NAsiento lets the loop detect a group's end by comparing each row with the
        ' previous one.
        dtComprobar = datDatosTrabajo.Filter("IdDocumento, FechaApunte, NAsiento, ImpDebeA, ImpHaberA", strWhere, "NAsiento")
        If Not dtComprobar Is Nothing AndAlso dtComprobar.Rows.Count > 0 Then


            lngNAsientoTemp = dtComprobar.Rows(0).Item("NAsiento")
            TempFechaApunte = dtComprobar.Rows(0).Item("FechaApunte")


            For Each drFila In dtComprobar.Rows
                ' A new NAsiento closes the previous group. If its ImpDebeA and ImpHaberA sums
                ' differ, the last IDDocumento seen in that group is reported. Example: debe 100,
                ' haber 90, last IDDocumento 42 gives "42".
                If drFila.Item("NAsiento") <> lngNAsientoTemp Then

                    If numImpHaber <> numImpDebe Then
                        If Len(strDocuemntosDescuadrados) > 0 Then
                            strDocuemntosDescuadrados = strDocuemntosDescuadrados & ","
                        End If
                        strDocuemntosDescuadrados = strDocuemntosDescuadrados & lngIdDocumentoTemp

                    End If

                    numImpDebe = 0
                    numImpHaber = 0
                    TempFechaApunte = drFila.Item("FechaApunte")

                Else
                    ' Within one NAsiento, a FechaApunte differing from the previous row's also
                    ' reports the previous row's IDDocumento. IDs are not deduplicated, so one can
                    ' appear more than once.
                    If drFila.Item("FechaApunte") <> TempFechaApunte Then

                        If Len(strDocuemntosDescuadrados) > 0 Then
                            strDocuemntosDescuadrados = strDocuemntosDescuadrados & ","
                        End If
                        strDocuemntosDescuadrados = strDocuemntosDescuadrados & lngIdDocumentoTemp
                    End If
                    TempFechaApunte = drFila.Item("FechaApunte")
                End If


                numImpDebe = numImpDebe + drFila.Item("ImpDebeA")
                numImpHaber = numImpHaber + drFila.Item("ImpHaberA")

                lngNAsientoTemp = drFila.Item("NAsiento")
                lngIdDocumentoTemp = drFila.Item("IDDocumento")
                lngNAsientoTemp = drFila.Item("NAsiento")

            Next

            ' The final group has no following row to trigger the check in the loop, so its
            ' balance is tested here.
            If numImpHaber <> numImpDebe Then

                If Len(strDocuemntosDescuadrados) > 0 Then
                    strDocuemntosDescuadrados = strDocuemntosDescuadrados & ","
                End If
                strDocuemntosDescuadrados = strDocuemntosDescuadrados & lngIdDocumentoTemp


            End If
        End If

        Return strDocuemntosDescuadrados
    End Function
    ''' <summary>
    ''' Processes dt one NAsiento group at a time and returns the rows of groups not routed to
    ''' AddApuntePasoInmaterial, in a table with dt's schema. It returns Nothing when dt is empty or
    ''' every group was routed. pTipoMensaje receives the result code only when dt has rows.
    ''' </summary>
    Public Function ADDApuntesGeneral(ByVal dt As DataTable, ByRef pTipoMensaje As Integer, ByVal ApunteInfo As CrearApunteInfo) As DataTable


        Dim intTempNAsiento() As Integer
        Dim intCounter As Integer
        Dim MensajeApunte As ResultadoADDApuntes

        Dim dtPasoInmaterial As DataTable
        Dim oNasientos As ServiceProvider = New ServiceProvider

        Dim lngNAsiento As Integer
        Dim intCounter2 As Integer
        Dim intCounter3 As Integer
        Dim oView As DataView
        Dim oviewItems As DataRowView
        Dim oDrViewItems As DataRowView
        Dim Decimales As Integer
        Dim oParam As Parametro
        Dim oMoneda As Moneda


        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            oParam = New Parametro
            intCounter3 = oParam.CAnaliticTipo
            oMoneda = New Moneda

            Decimales = CType(ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing, oNasientos).NDecimalesImporte, Integer)

            'Vamos a ir montando el array de NAsientos.
            oView = New DataView(dt)
            ' The sorted view makes equal NAsiento values adjacent, so one pass collects each
            ' distinct value once. Example: values 7, 3, 7 give array entries 3 and 7 with
            ' intCounter 2. Index 0 of the array stays unused.
            oView.Sort = "NAsiento"

            For Each oviewItems In oView

                If lngNAsiento <> oviewItems.Item("NAsiento") Then
                    lngNAsiento = CType(oviewItems.Item("NAsiento"), Integer)
                    intCounter = intCounter + 1
                    ReDim Preserve intTempNAsiento(intCounter)
                    intTempNAsiento(intCounter) = lngNAsiento
                End If
            Next

            'Recorremos el array insertando los diferentes apuntes.
            For intCounter2 = 1 To intCounter


                lngNAsiento = intTempNAsiento(intCounter2)
                ' The view's filter is replaced on each pass, so oView.Item(0) is the first row of
                ' the current NAsiento group. Its ejercicio and date are copied into ApunteInfo
                ' before the group is handled.
                oView.RowFilter = "NAsiento = " & lngNAsiento

                ApunteInfo.IDEjercicio = oView.Item(0).Row("IDEjercicio")

                ApunteInfo.FechaApunte = oView.Item(0).Row("FechaApunte")

                If MensajeApunte = ResultadoADDApuntes.Apunteya_ContabilizadoAsiento Then

                    Dim DescuadrapunteDoc As String = String.Empty

                    ' Only InventarioInmaterial entries have a follow-up action here; other types
                    ' pass through with no effect.
                    Select Case ApunteInfo.IDTipoApunte

                        Case enumDiarioTipoApunte.InventarioInmaterial
                            AddApuntePasoInmaterial(oView, ApunteInfo)
                    End Select

                Else

                    ' The output table is created lazily from dt.Clone, which copies the columns
                    ' but none of the rows.
                    If dtPasoInmaterial Is Nothing Then dtPasoInmaterial = dt.Clone

                    For Each oDrViewItems In oView
                        dtPasoInmaterial.Rows.Add(oDrViewItems.Row.ItemArray)
                    Next

                End If
            Next

            pTipoMensaje = MensajeApunte

        End If

        Return dtPasoInmaterial

    End Function

    ''' <summary>
    ''' Collects the IDDocumento of every row in dv, with DBNull mapped to 0. It then loads the
    ''' PagoPeriodico records with those IDs, stamps each with the entry date and
    ''' APunteInfo.IDDocumento as NOperacion, and saves them in one package.
    ''' </summary>
    Public Sub AddApunteRevision(ByVal dv As DataView, ByVal APunteInfo As CrearApunteInfo)

        Dim drvItem As DataRowView
        Dim dtRevision As DataTable
        Dim objRevision As PagoPeriodico
        Dim drB As DataRow


        Dim oValorID() As Object = New Object() {}

        For Each drvItem In dv
            ' The array grows by one slot per row, so its final length equals the number of rows
            ' in the view.
            ReDim Preserve oValorID(oValorID.Length)
            oValorID(oValorID.Length - 1) = Nz(drvItem("IDDocumento"), 0)
        Next

        objRevision = New PagoPeriodico
        dtRevision = objRevision.Filter(New InListFilterItem("ID", oValorID))

        For Each drB In dtRevision.Rows
            drB("FechaUltimaRevision") = APunteInfo.FechaApunte
            drB("NOperacion") = APunteInfo.IDDocumento
        Next

        BusinessHelper.UpdatePackage(New UpdatePackage(dtRevision))

    End Sub
    ''' <summary>
    ''' Uses the NDocumento of dv's first row as the element ID, so dv must hold at least one row.
    ''' </summary>
    Public Sub AddApuntePasoInmaterial(ByVal dv As DataView, ByVal APunteInfo As CrearApunteInfo)

        Dim oFiltroAp As New Filter
        Dim dtPaso As DataTable
        Dim dtFac As DataTable
        Dim drPaso As DataRow

        oFiltroAp.Add(New StringFilterItem("IdElemento", dv(0).Row("NDocumento")))
        ' tbElementoAmortizableFCL links the element to purchase invoice lines. Each linked line
        ' has EstadoInmovilizado cleared and is saved in its own update package.
        dtPaso = New DataEngine().Filter("tbElementoAmortizableFCL", oFiltroAp)

        If Not dtPaso Is Nothing AndAlso dtPaso.Rows.Count > 0 Then
            Dim objFac As New FacturaCompraLinea
            For Each drPaso In dtPaso.Rows
                dtFac = objFac.SelOnPrimaryKey(drPaso("IdLineaFactura"))

                If Not dtFac Is Nothing Then
                    If dtFac.Rows.Count > 0 Then
                        dtFac.Rows(0).Item("EstadoInmovilizado") = False
                        BusinessHelper.UpdatePackage(New UpdatePackage(dtFac))
                    End If
                End If
            Next

        End If

        Dim dtElemAmInfo As DataTable
        Dim objEA As New ElementoAmortizable

        ' The element itself is then marked as Baja, dated with the entry's date and ejercicio,
        ' set inactive and given IdEstado "N".
        dtElemAmInfo = objEA.SelOnPrimaryKey(dv(0).Row("NDocumento"))
        If Not dtElemAmInfo Is Nothing AndAlso dtElemAmInfo.Rows.Count > 0 Then
            dtElemAmInfo.Rows(0).Item("Baja") = True
            dtElemAmInfo.Rows(0).Item("FechaBaja") = APunteInfo.FechaApunte
            dtElemAmInfo.Rows(0).Item("IdEjercicioBaja") = APunteInfo.IDEjercicio
            dtElemAmInfo.Rows(0).Item("ElementoActivo") = False
            dtElemAmInfo.Rows(0).Item("IdEstado") = "N"
            Engine.BE.BusinessHelper.UpdatePackage(New UpdatePackage(dtElemAmInfo))
        End If

    End Sub
    ''' <summary>
    ''' Copies into dtDestino every dtOrigen row whose ImpApunteA is non-zero, creating dtDestino in
    ''' the standard schema when it is Nothing. Example: rows with ImpApunteA 50, 0 and -20 add two
    ''' rows.
    ''' </summary>
    Public Sub ContabilizacionADDDT(ByRef dtDestino As DataTable, ByRef dtOrigen As DataTable)

        Dim CounterFields As Integer

        If dtDestino Is Nothing Then
            ContabilizacionIniCamposDT(dtDestino)
        End If

        If Not IsNothing(dtOrigen) AndAlso dtOrigen.Rows.Count > 0 Then

            Dim drItem As DataRow
            Dim drNuevo As DataRow

            For Each drItem In dtOrigen.Rows
                If drItem("ImpApunteA") <> 0 Then
                    drNuevo = dtDestino.NewRow
                    ' Values are copied by position for every destination column, so dtOrigen
                    ' needs at least as many columns in the same order as dtDestino.
                    For CounterFields = 0 To dtDestino.Columns.Count - 1
                        drNuevo(CounterFields) = drItem(CounterFields)
                    Next
                    dtDestino.Rows.Add(drNuevo)
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Builds the standard entry schema only when dt is Nothing; an existing table is left as it is
    ''' and its columns are not checked. The column order here is what ContabilizacionADDDT's
    ''' positional copy relies on.
    ''' </summary>
    Public Sub ContabilizacionIniCamposDT(ByRef dt As DataTable)

        If dt Is Nothing Then
            dt = New DataTable
            dt.Columns.Add("IDApunte", GetType(Integer))
            dt.Columns.Add("IDEjercicio", GetType(String))
            dt.Columns.Add("IDCContable", GetType(String))
            dt.Columns.Add("FechaApunte", GetType(Date))
            dt.Columns.Add("NAsiento", GetType(Integer))
            dt.Columns.Add("DescApunte", GetType(String))
            dt.Columns.Add("NDocumento", GetType(String))
            dt.Columns.Add("IDDocumento", GetType(Integer))
            dt.Columns.Add("IDTipoApunte", GetType(Integer))
            dt.Columns.Add("DH", GetType(String))
            dt.Columns.Add("ImpDebeA", GetType(Double))
            dt.Columns.Add("ImpHaberA", GetType(Double))
            dt.Columns.Add("ImpDebeB", GetType(Double))
            dt.Columns.Add("ImpHaberB", GetType(Double))
            dt.Columns.Add("ImpApunteA", GetType(Double))
            dt.Columns.Add("ImpApunteB", GetType(Double))
            dt.Columns.Add("Analitica", GetType(String))
            dt.Columns.Add("CuentaAnalitica", GetType(Boolean))
            dt.Columns.Add("IDObra", GetType(Integer))
            dt.Columns.Add("NObra", GetType(String))
            dt.Columns.Add("NContador", GetType(String))
            dt.Columns.Add("FechaValor", GetType(Date))
            dt.Columns.Add("TipoGeneracion", GetType(Boolean))
            dt.Columns.Add("Texto", GetType(String))
            dt.Columns.Add("NumeroTexto", GetType(String))
            dt.Columns.Add("IDConcepto", GetType(String))
        End If
    End Sub
    Public Function TextoApunte(ByVal strDescApunte As String, ByVal dt As DataTable) As String


    End Function
#End Region


End Module

''' <summary>
''' Public wrapper over members of the Friend module, so code outside this assembly can reach them
''' through an instance.
''' </summary>
Public Class FuncionesHerencia


    Public Function TextoApunteHerencia(ByVal strDescApunte As String, ByVal dt As DataTable) As String
        Return ContabilizacionGeneral.TextoApunte(strDescApunte, dt)

    End Function
    ''' <summary>
    ''' Declared as Function with no Return, so the caller gets Nothing and sees its result only
    ''' through the ByRef dt.
    ''' </summary>
    Public Function ContabilizacionIniCamposDTHerencia(ByRef dt As DataTable)
        ContabilizacionGeneral.ContabilizacionIniCamposDT(dt)

    End Function
    Public Function ContabilizacionADDDTHerencia(ByRef dtDestino As DataTable, ByRef dtOrigen As DataTable)
        ContabilizacionGeneral.ContabilizacionADDDT(dtDestino, dtOrigen)

    End Function
    Public Function AddCuentaHerencia(ByVal pInfo As CrearApunteCCInfo) As DataTable
        Return ContabilizacionGeneral.AddCuenta(pInfo)

    End Function
End Class
