' Maintains the closing periods of an accounting year in tbMaestroCierre: an opening row with
' IDMesCierre 0, numbered dated periods, then an undated regularization row and an undated closing
' row holding the two highest IDs. CrearPeriodosCierreEjercicio refuses to generate for a closed
' year or one whose journal already records closings, then hands off to CrearPeriodosCierre, which
' rebuilds every row of the year. GetPeriodosEspeciales reads the three special IDs back by row
' position. GetPeriodoFecha and GetPeriodoSiguienteFecha use those IDs to exclude the special rows
' before matching a date against the dated periods. Validation tasks and a business rule on both
' date columns keep keys present, unique and period ranges non-overlapping.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessRuleValidations
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General

Public Class Cierre

    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name handed to the BusinessHelper base by the constructor; Filter, AddNew, Delete and
    ''' Update on Cierre instances work against it.
    ''' </summary>
    Private Const cnEntidad As String = "tbMaestroCierre"

#Region "Business Helper"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region

#Region "Business Rules"

    ''' <summary>
    ''' Base tasks run first, then these three in order on each row; the duplicate check uses the
    ''' two key fields that the first two tasks require.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarEjercicioObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarPeriodoObligatorio)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)
    End Sub


    <Task()> Public Shared Sub ValidarEjercicioObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows are checked, so an existing row is never rejected here even if its
        ' IDEjercicio is empty.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDEjercicio")) = 0 Then
            ApplicationService.GenerateError("El Ejecicio es obligatorio.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarPeriodoObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)

        If data.RowState = DataRowState.Added AndAlso Length(data("IDMesCierre")) = 0 Then
            ApplicationService.GenerateError("El Mes de cierre es obligatorio.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim odtCierre As DataTable

        If data.RowState = DataRowState.Added Then
            ' Looks up a stored row with the same year and period pair; since only Added rows get
            ' here, any hit means the key is already taken.
            odtCierre = New Cierre().SelOnPrimaryKey(data("IDEjercicio"), data("IDMesCierre"))
            If Not odtCierre Is Nothing AndAlso odtCierre.Rows.Count > 0 Then
                ApplicationService.GenerateError("El registro introducido ya existe en el sistema.")
            End If
        End If
    End Sub

#End Region

#Region "Public Services"

    ''' <summary>
    ''' CrearPeriodosCierre uses NumPeriodos as the number of months each dated period spans, not as
    ''' a count of periods; the default 1 yields monthly periods.
    ''' </summary>
    <Serializable()> _
    Public Class DataCrearPeriodosCierre
        Public IDEjercicio As String
        Public NumPeriodos As Integer
        Public Sub New(ByVal IDEjercicio As String, Optional ByVal NumPeriodos As Integer = 1)
            Me.IDEjercicio = IDEjercicio
            Me.NumPeriodos = NumPeriodos
        End Sub
    End Class

    ''' <summary>
    ''' A closed year raises an error. Otherwise periods are regenerated when the year has no
    ''' journal entries, or when none of its entries carries a MesCierre yet.
    ''' </summary>
    <Task()> Public Shared Sub CrearPeriodosCierreEjercicio(ByVal data As DataCrearPeriodosCierre, ByVal services As ServiceProvider)
        Dim oEjAux As EjercicioContableInfo
        Dim oCAux As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        oEjAux = oCAux.GetEntity(data.IDEjercicio)

        If Not oEjAux.EjercicioCerrado Then
            Dim oFilter As New Filter

            oFilter.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))

            Dim odtAsientos As DataTable = New DiarioContable().Filter(oFilter)
            If Not odtAsientos Is Nothing AndAlso odtAsientos.Rows.Count > 0 Then
                Dim oFilter1 As New Filter
                Dim odtCierres As DataTable

                oFilter1.Add(oFilter)
                ' Narrows the year's entries to those with MesCierre set; any such entry means a
                ' closing has been posted and regeneration is refused.
                oFilter1.Add(New IsNullFilterItem("MesCierre", False))

                odtCierres = New DiarioContable().Filter(oFilter1)
                If Not odtCierres Is Nothing AndAlso odtCierres.Rows.Count > 0 Then
                    ApplicationService.GenerateError("Ya se han producido cierres en este año.")
                Else
                    ProcessServer.ExecuteTask(Of DataCrearPeriodosCierre)(AddressOf CrearPeriodosCierre, data, services)
                End If
            Else

                ProcessServer.ExecuteTask(Of DataCrearPeriodosCierre)(AddressOf CrearPeriodosCierre, data, services)
            End If
        Else
            ApplicationService.GenerateError("No se pueden generar los Períodos. El Ejercicio está  cerrado.")
        End If

    End Sub

    <Task()> Public Shared Sub CrearPeriodosCierre(ByVal data As DataCrearPeriodosCierre, ByVal services As ServiceProvider)

        Dim oEjAux As EjercicioContableInfo
        Dim oCAux As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()

        oEjAux = oCAux.GetEntity(data.IDEjercicio)

        Dim dtFInicio As Date
        Dim dtFFin As Date
        ' Missing year dates fall back to the current calendar year, 1 Jan to 31 Dec.
        dtFInicio = Nz(oEjAux.FechaDesde, DateSerial(Year(Today), 1, 1))
        dtFFin = Nz(oEjAux.FechaHasta, DateSerial(Year(Today), 12, 31))

        ' Sacamos cuantos meses tiene el Ejercicio
        Dim NumMeses As Integer
        ' DateDiff counts month boundaries crossed, so a range ending on an earlier day than it
        ' starts is already whole months: 15 Jan to 14 Jan of the next year gives 12. 1 Jan to 31
        ' Dec gives 11 boundaries plus 1, also 12.
        If dtFFin.Day < dtFInicio.Day Then
            NumMeses = DateDiff(DateInterval.Month, dtFInicio, dtFFin)
        Else
            NumMeses = DateDiff(DateInterval.Month, dtFInicio, dtFFin) + 1
        End If
        ' A period cannot be longer than the year: with 12 months, NumPeriodos 13 raises the
        ' error.
        If NumMeses >= data.NumPeriodos Then
            Dim oCierre As New Cierre
            ' Every existing row of the year is deleted before regenerating, so rerunning replaces
            ' the periods and IDs restart at 0.
            Dim odtFCierre As DataTable = oCierre.Filter(New StringFilterItem("IDEjercicio", data.IDEjercicio), "IDMesCierre")
            If Not IsNothing(odtFCierre) AndAlso odtFCierre.Rows.Count > 0 Then
                oCierre.Delete(odtFCierre)
            End If

            ' Sacamos cuantos cierres, y cuantos meses por cierre, hay que crear
            Dim NumCierresPorPeriodo As Double = NumMeses / data.NumPeriodos
            Dim FechaActual As Date = dtFInicio
            ' The number of dated periods is months divided by months per period, rounded up: 12/5
            ' = 2.4, floor 2, and 2.4/2 is not 1, so 3. 12/3 = 4 stays 4.
            Dim NumCierres As Integer = Math.Floor(NumCierresPorPeriodo)
            If Not NumCierresPorPeriodo / NumCierres = 1 Then
                NumCierres += 1
            End If

            Dim odtCierre As DataTable
            Dim odrFilaAux As DataRow
            odtCierre = oCierre.AddNew
            'Creamos Apertura
            odrFilaAux = odtCierre.NewRow
            ' The opening row has key 0 and no dates, so the date lookups below never match it.
            odrFilaAux("IDEjercicio") = data.IDEjercicio
            odrFilaAux("IDMesCierre") = 0
            odrFilaAux("DescMesCierre") = "Apertura"
            odrFilaAux("Secuencia") = 0
            odtCierre.Rows.Add(odrFilaAux)

            ' Bucle de creación de periodos intermedios
            For I As Integer = 1 To NumCierres
                odrFilaAux = odtCierre.NewRow
                odrFilaAux("IDEjercicio") = data.IDEjercicio
                odrFilaAux("IDMesCierre") = I
                odrFilaAux("FechaDesde") = FechaActual
                odrFilaAux("DescMesCierre") = "Periodo " & I
                ' Every period but the last spans NumPeriodos months and ends the day before the
                ' next one starts. Once the remaining months no longer exceed NumPeriodos, the
                ' period ends at year end. With 12 months, NumPeriodos 5 and a 1 Jan start, the
                ' periods are 1 Jan–31 May (7 left), 1 Jun–31 Oct (2 left), then 1 Nov–31 Dec.
                If (NumMeses > data.NumPeriodos) Then
                    odrFilaAux("FechaHasta") = DateAdd(DateInterval.Month, data.NumPeriodos, FechaActual).AddDays(-1)
                    FechaActual = DateAdd(DateInterval.Month, data.NumPeriodos, FechaActual)
                    NumMeses -= data.NumPeriodos
                Else
                    odrFilaAux("FechaHasta") = dtFFin
                End If

                odrFilaAux("Secuencia") = I
                odtCierre.Rows.Add(odrFilaAux)
            Next

            'Creamos Regularización
            odrFilaAux = odtCierre.NewRow
            odrFilaAux("IDEjercicio") = data.IDEjercicio
            ' Regularization and closing take the two IDs after the last dated period (4 and 5 in
            ' the example above) and carry no dates. GetPeriodosEspeciales depends on their being
            ' the last rows.
            odrFilaAux("IDMesCierre") = NumCierres + 1
            odrFilaAux("DescMesCierre") = "Regularizacion"
            odrFilaAux("Secuencia") = NumCierres + 1
            odtCierre.Rows.Add(odrFilaAux)

            'Creamos Cierre
            odrFilaAux = odtCierre.NewRow
            odrFilaAux("IDEjercicio") = data.IDEjercicio
            odrFilaAux("IDMesCierre") = NumCierres + 2
            odrFilaAux("DescMesCierre") = "Cierre"
            odrFilaAux("Secuencia") = NumCierres + 2
            odtCierre.Rows.Add(odrFilaAux)

            ' All generated rows are saved together in this one Update call.
            oCierre.Update(odtCierre)
        Else
            ApplicationService.GenerateError("El tamaño de cada periodo, no puede ser mayor que el número de periodos.")
        End If

    End Sub
    <Serializable()> _
   Public Class DataGetPeriodosEspeciales
        Public PeriodoApertura As Integer
        Public PeriodoRegularizacion As Integer
        Public PeriodoCierre As Integer
        Public Sub New(ByVal PeriodoApertura As Integer, ByVal PeriodoRegularizacion As Integer, ByVal PeriodoCierre As Integer)
            Me.PeriodoApertura = PeriodoApertura
            Me.PeriodoRegularizacion = PeriodoRegularizacion
            Me.PeriodoCierre = PeriodoCierre
        End Sub
    End Class
    ''' <summary>
    ''' Takes the first row as opening, the second-to-last as regularization and the last as
    ''' closing, matching the layout CrearPeriodosCierre writes. This depends on the order in which
    ''' Filter returns the rows, since no sort is passed. Null IDs become -1, and a year with no
    ''' rows returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetPeriodosEspeciales(ByVal IDEjercicio As String, ByVal services As ServiceProvider) As DataGetPeriodosEspeciales
        Dim odtCierre As DataTable = New Cierre().Filter(New StringFilterItem("IDEjercicio", IDEjercicio))
        If Not IsNothing(odtCierre) AndAlso odtCierre.Rows.Count > 0 Then
            Dim PApertura As Integer = Nz(odtCierre.Rows(0).Item("IDMesCierre"), -1)
            Dim PRegularizacion As Integer = Nz(odtCierre.Rows(odtCierre.Rows.Count - 2).Item("IDMesCierre"), -1)
            Dim PCierre As Integer = Nz(odtCierre.Rows(odtCierre.Rows.Count - 1).Item("IDMesCierre"), -1)
            Return New DataGetPeriodosEspeciales(PApertura, PRegularizacion, PCierre)
        Else
            Return Nothing
        End If
    End Function

    <Serializable()> _
    Public Class DataGetPeriodoFecha
        Public IDEjercicio As String
        Public Fecha As Date

        Public IDEjercicioSiguiente As String
        Public PeriodoSiguiente As Integer
        Public FechaSiguiente As Date
        Public Sub New(ByVal IDEjercicio As String, ByVal Fecha As DateTime)
            Me.IDEjercicio = IDEjercicio
            Me.Fecha = Fecha
        End Sub
    End Class
    ''' <summary>
    ''' Returns the ID of the regular period whose dates contain Fecha, inclusive at both ends. If
    ''' several match, the last in IDMesCierre order wins. With no match, or an empty IDEjercicio,
    ''' the Integer result is 0.
    ''' </summary>
    <Task()> Public Shared Function GetPeriodoFecha(ByVal data As DataGetPeriodoFecha, ByVal services As ServiceProvider) As Integer
        If Length(data.IDEjercicio) > 0 Then
            Dim odrCierre As DataRow
            Dim Result As Integer
            Dim odtPeriodos As DataTable
            Dim oFilter As Filter
            Dim PeriodosCorrectos As DataGetPeriodosEspeciales

            PeriodosCorrectos = ProcessServer.ExecuteTask(Of String, DataGetPeriodosEspeciales)(AddressOf GetPeriodosEspeciales, data.IDEjercicio, services)
            If PeriodosCorrectos Is Nothing Then Return Nothing

            oFilter = New Filter
            oFilter.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            ' Excluding the three special IDs leaves only the numbered periods.
            oFilter.Add(New StringFilterItem("IDMesCierre", FilterOperator.NotEqual, PeriodosCorrectos.PeriodoApertura))
            oFilter.Add(New StringFilterItem("IDMesCierre", FilterOperator.NotEqual, PeriodosCorrectos.PeriodoRegularizacion))
            oFilter.Add(New StringFilterItem("IDMesCierre", FilterOperator.NotEqual, PeriodosCorrectos.PeriodoCierre))
            odtPeriodos = New Cierre().Filter(oFilter, "IDMesCierre")

            For Each odrCierre In odtPeriodos.Select
                ' Rows missing either date are skipped rather than failing in CDate.
                If Length(odrCierre.Item("FechaDesde")) > 0 AndAlso Length(odrCierre.Item("FechaHasta")) > 0 Then
                    If data.Fecha >= CDate(odrCierre.Item("FechaDesde")) And data.Fecha <= CDate(odrCierre.Item("FechaHasta")) Then
                        Result = odrCierre.Item("IDMesCierre")
                    End If
                End If
            Next

            Return Result
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Fills the next-period fields of data and returns the same object. It returns data unchanged
    ''' when the year has no rows, and Nothing when IDEjercicio is empty.
    ''' </summary>
    <Task()> Public Shared Function GetPeriodoSiguienteFecha(ByVal data As DataGetPeriodoFecha, ByVal services As ServiceProvider) As DataGetPeriodoFecha
        If Length(data.IDEjercicio) > 0 Then
            Dim odrCierre As DataRow
            Dim Result As Integer
            Dim odtPeriodos As DataTable
            Dim oFilter As Filter
            Dim PeriodosCorrectos As DataGetPeriodosEspeciales

            PeriodosCorrectos = ProcessServer.ExecuteTask(Of String, DataGetPeriodosEspeciales)(AddressOf GetPeriodosEspeciales, data.IDEjercicio, services)
            If PeriodosCorrectos Is Nothing Then Return data

            oFilter = New Filter
            oFilter.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            oFilter.Add(New StringFilterItem("IDMesCierre", FilterOperator.NotEqual, PeriodosCorrectos.PeriodoApertura))
            oFilter.Add(New StringFilterItem("IDMesCierre", FilterOperator.NotEqual, PeriodosCorrectos.PeriodoRegularizacion))
            oFilter.Add(New StringFilterItem("IDMesCierre", FilterOperator.NotEqual, PeriodosCorrectos.PeriodoCierre))
            odtPeriodos = New Cierre().Filter(oFilter, "IDMesCierre")

            For Each odrCierre In odtPeriodos.Select
                If Length(odrCierre.Item("FechaDesde")) > 0 AndAlso Length(odrCierre.Item("FechaHasta")) > 0 Then
                    If data.Fecha >= CDate(odrCierre.Item("FechaDesde")) And data.Fecha <= CDate(odrCierre.Item("FechaHasta")) Then
                        Result = odrCierre.Item("IDMesCierre")
                    End If
                End If
            Next

            ' A date in the highest-numbered regular period means the next period belongs to the
            ' following year.
            If Result = odtPeriodos.Rows(odtPeriodos.Rows.Count - 1).Item("IDMesCierre") Then
                'Estamos en el último periodo tendremos que buscar el siguiente ejercicio
                Dim oCAux = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                Dim oEjercicio As EjercicioContableInfo = oCAux.GetEntity(data.IDEjercicio)
                Dim oEjercicioNegocio As New EjercicioContable
                Dim oFilterEjercicio As New Filter
                ' The following year must have the same tributary flag and point back to this year
                ' through IDEjercicioAnterior. A non-tributary year must also be Predeterminado.
                ' The first match is used, and if none exists the next-period fields stay unset.
                If oEjercicio.EjercicioTributario Then
                    oFilterEjercicio.Add(New BooleanFilterItem("EjercicioTributario", True))
                Else
                    oFilterEjercicio.Add(New BooleanFilterItem("Predeterminado", True))
                    oFilterEjercicio.Add(New BooleanFilterItem("EjercicioTributario", False))
                End If

                oFilterEjercicio.Add(New StringFilterItem("IDEjercicioAnterior", data.IDEjercicio))

                Dim odtEjercicioSiguiente As DataTable = oEjercicioNegocio.Filter(oFilterEjercicio)
                If odtEjercicioSiguiente.Rows.Count > 0 Then
                    Dim PeriodoMes As Integer = -1
                    Dim PeriodoEjercicio As String = CStr(odtEjercicioSiguiente.Rows(0).Item("IDEjercicio"))
                    data.IDEjercicioSiguiente = PeriodoEjercicio
                    Dim oCierreFilter As New Filter
                    oCierreFilter.Add(New StringFilterItem("IDEjercicio", PeriodoEjercicio))
                    ' Picks the lowest-numbered dated period of the following year, which skips
                    ' its undated opening row.
                    oCierreFilter.Add(New IsNullFilterItem("FechaDesde", False))
                    oCierreFilter.Add(New IsNullFilterItem("FechaHasta", False))
                    Dim odtFCierre = New Cierre().Filter(oCierreFilter, "IDMesCierre")
                    If odtFCierre.Rows.Count > 0 Then
                        PeriodoMes = odtFCierre.Rows(0).Item("IDMesCierre")
                        data.PeriodoSiguiente = PeriodoMes
                        data.FechaSiguiente = odtFCierre.Rows(0).Item("FechaDesde")

                    End If
                End If
            Else
                ' Otherwise the next period is Result + 1 in the same year: a date in period 2 of
                ' 3 gives period 3 with period 3's FechaDesde. A date matching no period leaves
                ' Result at 0, so the next period becomes 1.
                data.PeriodoSiguiente = Result + 1
                data.IDEjercicioSiguiente = data.IDEjercicio
                For Each odrCierre In odtPeriodos.Select("IDMesCierre = " & data.PeriodoSiguiente)
                    data.FechaSiguiente = odrCierre.Item("FechaDesde")
                Next
            End If
            Return data
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region "Business Rule"

    ''' <summary>
    ''' Both date columns trigger the same check, so editing either end of a period revalidates its
    ''' whole range.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules

        GetBusinessRules = New BusinessRules

        GetBusinessRules.Add("FechaDesde", AddressOf ValidarFechasPeriodoCierre)
        GetBusinessRules.Add("FechaHasta", AddressOf ValidarFechasPeriodoCierre)

    End Function

#Region "Business Rules"

    <Task()> Public Shared Sub ValidarFechasPeriodoCierre(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim dtFDesde As Date
        Dim dtFHasta As Date

        ' Writes the incoming value into the row first, so the check reads the pending date
        ' together with the row's other date.
        data.Current(data.ColumnName) = data.Value

        dtFDesde = Nz(data.Current("FechaDesde"), Date.MinValue)
        dtFHasta = Nz(data.Current("FechaHasta"), Date.MinValue)

        ' Nothing for a Date is Date.MinValue, the Nz fallback above, so the check runs only when
        ' both dates are present.
        If dtFDesde <> Nothing AndAlso dtFHasta <> Nothing Then
            Dim odtPeriodos As DataTable
            Dim oFilter As Filter
            oFilter = New Filter
            oFilter.Add(New StringFilterItem("IDEjercicio", data.Current("IDEjercicio")))
            oFilter.Add(New IsNullFilterItem("FechaDesde", False))
            oFilter.Add(New IsNullFilterItem("FechaHasta", False))

            odtPeriodos = New Cierre().Filter(oFilter)

            ' The stored copy of the period being edited is skipped by its IDMesCierre. A row with
            ' no IDMesCierre compares as -1 and is checked against every stored period.
            For Each odrPeriodo As DataRow In odtPeriodos.Rows
                ' No other dated period stored for the year may overlap this row's
                ' FechaDesde to FechaHasta range. Any overlap raises the error.
                If odrPeriodo("IDMesCierre") <> Nz(data.Current("IDMesCierre"), -1) AndAlso odrPeriodo("FechaDesde") <= dtFHasta AndAlso odrPeriodo("FechaHasta") >= dtFDesde Then
                    ' Example: setting a period to 1 Feb–28 Feb while another stored period spans
                    ' 15 Feb–14 Mar. Since 15 Feb ≤ 28 Feb and 14 Mar ≥ 1 Feb, the error is
                    ' raised.
                    ApplicationService.GenerateError("Compruebe las Fechas que definen el Período del Ejercicio, y las fechas de los distintos perídos de Cierre.")
                End If
            Next
        End If

    End Sub

#End Region


#End Region
End Class
