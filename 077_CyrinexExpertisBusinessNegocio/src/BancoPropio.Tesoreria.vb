Option Compare Text

''' <summary>
''' The own banks' positions: the availability of a bank (145 MntoBancosPropios) and what the
''' treasury screens build on it (bank balances at a date, the treasury by bank of 060). A bank's
''' balance is the one of its ledger account (CContable) in the fiscal year of the date, up to that
''' date.
''' </summary>
Partial Public Class BancoPropio

#Region " Disponibilidad de un banco "

    <Serializable()> _
    Public Class DatosGetDispenBancos
        Public IDBancoPropio As String
        Public CContable As String
    End Class

    ''' <summary>
    ''' One row with the bank's ledger balance today (SaldoContable), its credit limit
    ''' (LimiteCredito: the bank's policy limit plus those of its credit policies in force today),
    ''' the pending payments (CargosPendientes) and collections (AbonosPendientes) domiciled at the
    ''' bank, due up to today, and what it can dispose of today (DisponibleHoy: balance plus limit
    ''' less the pending charges).
    ''' </summary>
    <Task()> Public Shared Function GetDispenBancos(ByVal data As DatosGetDispenBancos, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable("DisponibilidadBanco")
        For Each col As String In New String() {"SaldoContable", "LimiteCredito", "CargosPendientes", "AbonosPendientes", "DisponibleHoy"}
            dt.Columns.Add(col, GetType(Double))
        Next
        If Length(data.IDBancoPropio) = 0 Then Return dt

        Dim dblSaldo As Double = SaldoCuentaAFecha(data.CContable, Today)

        Dim dblLimite As Double = 0
        Dim dtBanco As DataTable = New BancoPropio().SelOnPrimaryKey(data.IDBancoPropio)
        If dtBanco.Rows.Count > 0 Then dblLimite = CDbl(Nz(dtBanco.Rows(0)("LimitePoliza"), 0))
        Dim fPoliza As New Filter
        fPoliza.Add(New StringFilterItem("IDBancoPropio", data.IDBancoPropio))
        fPoliza.Add(New DateFilterItem("FechaApertura", FilterOperator.LessThanOrEqual, Today))
        Dim fVigente As New Filter(FilterUnionOperator.Or)
        fVigente.Add(New IsNullFilterItem("FechaFinalizacion", True))
        fVigente.Add(New DateFilterItem("FechaFinalizacion", FilterOperator.GreaterThanOrEqual, Today))
        fPoliza.Add(fVigente)
        For Each dr As DataRow In New DataEngine().Filter("tbMaestroPolizaCredito", fPoliza, "LimitePoliza").Rows
            dblLimite += CDbl(Nz(dr("LimitePoliza"), 0))
        Next

        Dim dblCargos As Double = ImportePendiente("tbPago", data.IDBancoPropio, Date.MinValue, Today)
        Dim dblAbonos As Double = ImportePendiente("tbCobro", data.IDBancoPropio, Date.MinValue, Today)

        dt.Rows.Add(dblSaldo, dblLimite, dblCargos, dblAbonos, dblSaldo + dblLimite - dblCargos)
        Return dt
    End Function

#End Region

#Region " Tesorería por banco "

    <Serializable()> _
    Public Class DatosCalcTesBanco
        Public Tabla As DataTable
        Public Atrasos As Boolean
        Public FechaDesde As Date
        Public FechaHasta As Date

        ''' <summary>
        ''' The table to fill (its columns are the screen's), whether the items due before
        ''' FechaDesde count, and the period (FechaHasta Date.MinValue: from FechaDesde on).
        ''' </summary>
        Public Sub New(ByVal Tabla As DataTable, ByVal Atrasos As Boolean, ByVal FechaDesde As Date, ByVal FechaHasta As Date)
            Me.Tabla = Tabla
            Me.Atrasos = Atrasos
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
        End Sub
    End Class

    ''' <summary>
    ''' The treasury of each own bank: its ledger balance today (SaldoA); the pending payments and
    ''' collections domiciled at it due before FechaDesde (PagosAtrasados, CobrosAtrasados, when
    ''' Atrasos) and due in the period (PagosPeriodo, CobrosPeriodo: collections not remitted), the
    ''' remitted collections due in the period (Remesas); the totals (PagosTotales, CobrosTotales:
    ''' remittances included) and what is left (Total: balance plus collections less payments). One
    ''' row per bank added to the table given, which is returned.
    ''' </summary>
    <Task()> Public Shared Function CalcularTesoreriaPorBanco(ByVal data As DatosCalcTesBanco, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = data.Tabla
        Dim dtBancos As DataTable = New BancoPropio().Filter(New Filter, "IDBancoPropio")
        Dim dtmAntes As Date = data.FechaDesde.Date.AddDays(-1)
        For Each drBanco As DataRow In dtBancos.Rows
            Dim strBanco As String = CStr(drBanco("IDBancoPropio"))
            Dim dblPagosAtrasados As Double = 0
            Dim dblCobrosAtrasados As Double = 0
            If data.Atrasos Then
                dblPagosAtrasados = ImportePendiente("tbPago", strBanco, Date.MinValue, dtmAntes)
                dblCobrosAtrasados = ImportePendiente("tbCobro", strBanco, Date.MinValue, dtmAntes)
            End If
            Dim dblPagosPeriodo As Double = ImportePendiente("tbPago", strBanco, data.FechaDesde.Date, data.FechaHasta)
            Dim dblRemesas As Double = ImportePendiente("tbCobro", strBanco, data.FechaDesde.Date, data.FechaHasta, True)
            Dim dblCobrosPeriodo As Double = ImportePendiente("tbCobro", strBanco, data.FechaDesde.Date, data.FechaHasta) - dblRemesas
            Dim dblSaldo As Double = SaldoCuentaAFecha(drBanco("CContable") & String.Empty, Today)

            Dim dr As DataRow = dt.NewRow()
            dr("IdBancoPropio") = strBanco
            dr("DescBancoPropio") = drBanco("DescBancoPropio")
            dr("SaldoA") = dblSaldo
            dr("PagosAtrasados") = dblPagosAtrasados
            dr("CobrosAtrasados") = dblCobrosAtrasados
            dr("PagosPeriodo") = dblPagosPeriodo
            dr("CobrosPeriodo") = dblCobrosPeriodo
            dr("Remesas") = dblRemesas
            dr("PagosTotales") = dblPagosAtrasados + dblPagosPeriodo
            dr("CobrosTotales") = dblCobrosAtrasados + dblCobrosPeriodo + dblRemesas
            dr("Total") = dblSaldo - CDbl(dr("PagosTotales")) + CDbl(dr("CobrosTotales"))
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' The ledger balance of each own bank at the date (the treasury simulation's opening
    ''' balances): IDBancoPropio, DescBancoPropio, CContable, Saldo.
    ''' </summary>
    <Task()> Public Shared Function SaldosBancosPropiosAFecha(ByVal data As Date, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable("SaldosBancosPropios")
        dt.Columns.Add("IDBancoPropio", GetType(String))
        dt.Columns.Add("DescBancoPropio", GetType(String))
        dt.Columns.Add("CContable", GetType(String))
        dt.Columns.Add("Saldo", GetType(Double))
        For Each drBanco As DataRow In New BancoPropio().Filter(New Filter, "IDBancoPropio").Rows
            Dim strCuenta As String = drBanco("CContable") & String.Empty
            dt.Rows.Add(drBanco("IDBancoPropio"), drBanco("DescBancoPropio"), strCuenta, SaldoCuentaAFecha(strCuenta, data))
        Next
        Return dt
    End Function

#End Region

#Region " Auxiliares "

    ''' <summary>
    ''' The fiscal year of a date: the default year of book A whose dates hold it
    ''' (sp_MEPredeterminado, as EjercicioContable.Predeterminado reads it); empty if none.
    ''' </summary>
    Friend Shared Function EjercicioDeFecha(ByVal fecha As Date) As String
        Dim dbCom As System.Data.Common.DbCommand = AdminData.GetCommand()
        dbCom.CommandText = "sp_MEPredeterminado"
        dbCom.CommandType = CommandType.StoredProcedure
        Dim p0 As System.Data.Common.DbParameter = dbCom.CreateParameter()
        p0.ParameterName = "@dtFecha"
        p0.Value = fecha
        dbCom.Parameters.Add(p0)
        Dim p1 As System.Data.Common.DbParameter = dbCom.CreateParameter()
        p1.ParameterName = "@strEjercicio"
        p1.Direction = ParameterDirection.Output
        p1.Size = 10
        dbCom.Parameters.Add(p1)
        AdminData.Execute(dbCom)
        Return p1.Value & String.Empty
    End Function

    ''' <summary>The balance (currency A) of a ledger account in the fiscal year of the date, up to that date.</summary>
    Friend Shared Function SaldoCuentaAFecha(ByVal cuenta As String, ByVal fecha As Date) As Double
        If Length(cuenta) = 0 Then Return 0
        Dim strEjercicio As String = EjercicioDeFecha(fecha)
        If Length(strEjercicio) = 0 Then Return 0
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", strEjercicio))
        f.Add(New StringFilterItem("IDCContable", cuenta))
        f.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThanOrEqual, fecha))
        Dim dt As DataTable = New DataEngine().Filter("tbDiarioContable", f, "SUM(ImpApunteA) AS Saldo")
        If dt.Rows.Count = 0 Then Return 0
        Return CDbl(Nz(dt.Rows(0)("Saldo"), 0))
    End Function

    ''' <summary>
    ''' The pending amount (currency A) of the collections (tbCobro) or payments (tbPago) domiciled
    ''' at the bank (every bank when none is given) and due in the dates given (Date.MinValue: no
    ''' bound).
    ''' </summary>
    Friend Shared Function ImportePendiente(ByVal tabla As String, ByVal idBancoPropio As String, ByVal desde As Date, ByVal hasta As Date, Optional ByVal soloRemesados As Boolean = False) As Double
        Dim f As New Filter
        f.Add(New NumberFilterItem("Situacion", FilterOperator.Equal, 0))
        If Length(idBancoPropio) > 0 Then f.Add(New StringFilterItem("IDBancoPropio", idBancoPropio))
        If desde <> Date.MinValue Then f.Add(New DateFilterItem("FechaVencimiento", FilterOperator.GreaterThanOrEqual, desde))
        If hasta <> Date.MinValue Then f.Add(New DateFilterItem("FechaVencimiento", FilterOperator.LessThanOrEqual, hasta))
        If soloRemesados Then f.Add(New IsNullFilterItem("IDRemesa", False))
        Dim dt As DataTable = New DataEngine().Filter(tabla, f, "SUM(ImpVencimientoA) AS Importe")
        If dt.Rows.Count = 0 Then Return 0
        Return CDbl(Nz(dt.Rows(0)("Importe"), 0))
    End Function

#End Region

End Class
