Option Compare Text

''' <summary>
''' The interest an own bank pays on its balance, by periods (tbBancoPropioRendimiento: IDBancoPropio,
''' FechaDesde, Interes: the yearly percentage in force from that date), kept on 145's
''' MntoBancosPropios; and the yield of the bank's balance over a period (145's Rendimientos).
''' </summary>
Public Class BancoPropioRendimiento
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbBancoPropioRendimiento"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    <Serializable()> _
    Public Class DatosCalcRend
        Public IDBancoPropio As String
        Public FechaDesde As Date
        Public FechaHasta As Date
    End Class

    ''' <summary>
    ''' The yield of the bank's ledger balance from FechaDesde to FechaHasta: one row per stretch in
    ''' which neither the balance nor the interest changes (Fecha, FechaHAsta, Dias, Saldo: the balance
    ''' at its start, Interes: the percentage in force, Rendimiento: Saldo * Interes / 100 * Dias /
    ''' 365, rounded to cents). A stretch ends where an entry of the account or a new interest
    ''' starts, the last one at FechaHasta.
    ''' </summary>
    <Task()> Public Shared Function CalcularRendimiento(ByVal data As DatosCalcRend, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable("Rendimientos")
        dt.Columns.Add("Fecha", GetType(Date))
        dt.Columns.Add("FechaHAsta", GetType(Date))
        dt.Columns.Add("Dias", GetType(Integer))
        dt.Columns.Add("Saldo", GetType(Double))
        dt.Columns.Add("Interes", GetType(Double))
        dt.Columns.Add("Rendimiento", GetType(Double))
        If Length(data.IDBancoPropio) = 0 OrElse data.FechaHasta <= data.FechaDesde Then Return dt

        Dim dtBanco As DataTable = New BancoPropio().SelOnPrimaryKey(data.IDBancoPropio)
        If dtBanco.Rows.Count = 0 Then Return dt
        Dim strCuenta As String = dtBanco.Rows(0)("CContable") & String.Empty

        Dim fInteres As New Filter
        fInteres.Add(New StringFilterItem("IDBancoPropio", data.IDBancoPropio))
        Dim dtIntereses As DataTable = New BancoPropioRendimiento().Filter(fInteres, "FechaDesde")

        ' Where a stretch starts: the first day, each new interest and each entry of the account.
        Dim cortes As New SortedSet(Of Date)
        cortes.Add(data.FechaDesde.Date)
        For Each dr As DataRow In dtIntereses.Rows
            Dim d As Date = CDate(dr("FechaDesde")).Date
            If d > data.FechaDesde.Date AndAlso d < data.FechaHasta.Date Then cortes.Add(d)
        Next
        If Length(strCuenta) > 0 Then
            Dim fApuntes As New Filter
            fApuntes.Add(New StringFilterItem("IDCContable", strCuenta))
            fApuntes.Add(New DateFilterItem("FechaApunte", FilterOperator.GreaterThan, data.FechaDesde.Date))
            fApuntes.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThan, data.FechaHasta.Date))
            For Each dr As DataRow In New DataEngine().Filter("tbDiarioContable", fApuntes, "FechaApunte").Rows
                cortes.Add(CDate(dr("FechaApunte")).Date)
            Next
        End If

        Dim inicios As List(Of Date) = cortes.ToList()
        For i As Integer = 0 To inicios.Count - 1
            Dim inicio As Date = inicios(i)
            Dim fin As Date = If(i < inicios.Count - 1, inicios(i + 1), data.FechaHasta.Date)
            Dim dias As Integer = CInt((fin - inicio).TotalDays)
            ' The balance of the stretch: the entries of its first day included.
            Dim dblSaldo As Double = BancoPropio.SaldoCuentaAFecha(strCuenta, inicio)
            Dim dblInteres As Double = 0
            For Each dr As DataRow In dtIntereses.Rows
                If CDate(dr("FechaDesde")).Date <= inicio Then dblInteres = CDbl(Nz(dr("Interes"), 0))
            Next
            dt.Rows.Add(inicio, fin, dias, dblSaldo, dblInteres, Math.Round(dblSaldo * dblInteres / 100 * dias / 365, 2, MidpointRounding.AwayFromZero))
        Next
        Return dt
    End Function

End Class
