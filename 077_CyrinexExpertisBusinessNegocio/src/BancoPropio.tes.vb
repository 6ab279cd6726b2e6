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
