''' <summary>
''' The vineyards (tbBdgFinca, keyed by IDFinca; CFinca, DescFinca, the parent vineyard IDFincaPadre)
''' and the analyses of their variables over a season (116 AnalisisFinca).
''' </summary>
Public Class BdgFinca
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgFinca"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The series to chart (Matriz: one row per vineyard IDFinca, variable IDVariable and year
    ''' Vendimia) and the days of the year they cover, from DiaD/MesD to DiaH/MesH.
    ''' </summary>
    <Serializable()> Public Class StMatrizDatos
        Public Matriz As DataTable
        Public DiaD As Integer
        Public MesD As Integer
        Public DiaH As Integer
        Public MesH As Integer

        Public Sub New(ByVal Matriz As DataTable, ByVal DiaD As Integer, ByVal MesD As Integer, ByVal DiaH As Integer, ByVal MesH As Integer)
            Me.Matriz = Matriz
            Me.DiaD = DiaD
            Me.MesD = MesD
            Me.DiaH = DiaH
            Me.MesH = MesH
        End Sub
    End Class

    ''' <summary>Days are counted in a year that is not a leap year, as the screen lays them out.</summary>
    Private Const cAñoNoBisiesto As Integer = 2007

    ''' <summary>
    ''' The values of the series, as 116 AnalisisFinca charts them. Table 0 (Series): one row per row
    ''' of the matrix, in its order, with the vineyard's DescFinca, the variable's Abreviatura,
    ''' UdMedida, Maximo, Minimo and FactorEscala, and the Vendimia. Table 1 (Valores): one row per
    ''' day of the period and one column per series (in the same order): the variable's numeric value
    ''' analysed that day in the vineyard that year, times its FactorEscala (the mean of the day's
    ''' analyses); a day without analysis stays empty. 29 February is counted as 28 February.
    ''' </summary>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> Public Shared Function MatrizDatos(ByVal data As StMatrizDatos, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As DataSet
        Dim ds As New DataSet
        Dim dtSeries As DataTable = ds.Tables.Add("Series")
        dtSeries.Columns.Add("IDFinca", GetType(Guid))
        dtSeries.Columns.Add("DescFinca", GetType(String))
        dtSeries.Columns.Add("IDVariable", GetType(String))
        dtSeries.Columns.Add("Abreviatura", GetType(String))
        dtSeries.Columns.Add("UdMedida", GetType(String))
        dtSeries.Columns.Add("Vendimia", GetType(Integer))
        dtSeries.Columns.Add("Maximo", GetType(Double))
        dtSeries.Columns.Add("Minimo", GetType(Double))
        dtSeries.Columns.Add("FactorEscala", GetType(Double))
        Dim dtValores As DataTable = ds.Tables.Add("Valores")
        If data Is Nothing OrElse data.Matriz Is Nothing Then Return ds

        Dim dDesde As New Date(cAñoNoBisiesto, data.MesD, data.DiaD)
        Dim dHasta As New Date(cAñoNoBisiesto, data.MesH, data.DiaH)
        Dim numDias As Integer = dHasta.Subtract(dDesde).Days
        If numDias < 0 Then Return ds

        Dim fincas As New BdgFinca
        Dim variables As New BdgVariable
        Dim engine As New Cyrinex.Expertis.Engine.BE.DataEngine
        Dim serie As Integer = 0
        For Each drM As DataRow In data.Matriz.Rows
            Dim dtFinca As DataTable = fincas.SelOnPrimaryKey(drM("IDFinca"))
            Dim dtVariable As DataTable = variables.SelOnPrimaryKey(drM("IDVariable"))
            Dim drS As DataRow = dtSeries.NewRow
            drS("IDFinca") = drM("IDFinca")
            drS("IDVariable") = drM("IDVariable")
            drS("Vendimia") = drM("Vendimia")
            If dtFinca.Rows.Count > 0 Then drS("DescFinca") = dtFinca.Rows(0)("DescFinca")
            Dim factor As Double = 1
            If dtVariable.Rows.Count > 0 Then
                Dim drV As DataRow = dtVariable.Rows(0)
                drS("Abreviatura") = drV("Abreviatura")
                drS("UdMedida") = drV("UdMedida")
                drS("Maximo") = Nz(drV("Maximo"), 0)
                drS("Minimo") = Nz(drV("Minimo"), 0)
                factor = CDbl(Nz(drV("FactorEscala"), 1))
            Else
                drS("Maximo") = 0
                drS("Minimo") = 0
            End If
            drS("FactorEscala") = factor
            dtSeries.Rows.Add(drS)

            dtValores.Columns.Add("S" & serie, GetType(Double))
            If dtValores.Rows.Count = 0 Then
                For i As Integer = 0 To numDias
                    dtValores.Rows.Add(dtValores.NewRow)
                Next
            End If

            ' The analyses of the vineyard's variable in that year's period.
            Dim año As Integer = CInt(drM("Vendimia"))
            Dim f As New Cyrinex.Expertis.Engine.Filter
            f.Add(New Cyrinex.Expertis.Engine.GuidFilterItem("IDFinca", Cyrinex.Expertis.Engine.FilterOperator.Equal, drM("IDFinca")))
            f.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDVariable", Cyrinex.Expertis.Engine.FilterOperator.Equal, drM("IDVariable")))
            f.Add(New Cyrinex.Expertis.Engine.DateFilterItem("Fecha", Cyrinex.Expertis.Engine.FilterOperator.GreaterThanOrEqual, New Date(año, data.MesD, data.DiaD)))
            f.Add(New Cyrinex.Expertis.Engine.DateFilterItem("Fecha", Cyrinex.Expertis.Engine.FilterOperator.LessThan, New Date(año, data.MesH, Math.Min(data.DiaH, Date.DaysInMonth(año, data.MesH))).AddDays(1)))
            Dim dtAnalisis As DataTable = engine.Filter("tbBdgFincaVariable", f, "Fecha, ValorNumerico")
            Dim sumas(numDias) As Double
            Dim cuentas(numDias) As Integer
            For Each drA As DataRow In dtAnalisis.Rows
                If IsDBNull(drA("ValorNumerico")) OrElse IsDBNull(drA("Fecha")) Then Continue For
                Dim fecha As Date = CDate(drA("Fecha"))
                Dim dia As Integer = If(fecha.Month = 2 AndAlso fecha.Day = 29, 28, fecha.Day)
                Dim i As Integer = New Date(cAñoNoBisiesto, fecha.Month, dia).Subtract(dDesde).Days
                If i < 0 OrElse i > numDias Then Continue For
                sumas(i) += CDbl(drA("ValorNumerico"))
                cuentas(i) += 1
            Next
            For i As Integer = 0 To numDias
                If cuentas(i) > 0 Then dtValores.Rows(i)(serie) = sumas(i) / cuentas(i) * factor
            Next
            serie += 1
        Next
        Return ds
    End Function

End Class
