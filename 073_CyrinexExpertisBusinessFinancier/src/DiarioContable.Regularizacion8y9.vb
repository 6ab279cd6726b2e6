Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class DiarioContable

    ''' <summary>
    ''' Posts the groups 8 and 9 regularisation (Regularizacion8y9.Regularizacion's table): each row
    ''' with a balance (SaldosInicialesA) becomes an entry of its own, on the year's next number, that
    ''' leaves the origin account at zero and takes its balance to the destination account. Rows
    ''' with no balance are not posted. Returns the number of entries made; NAsiento keeps the last.
    ''' </summary>
    <Task()> Public Shared Function AsientoRegularizacionGrupos8y9(ByVal data As DataAsientoRegularizacion8y9, ByVal services As ServiceProvider) As Integer
        If data.Regularizacion Is Nothing Then Return 0
        Dim fecha As Date = data.FechaAsiento.GetValueOrDefault(Today)
        Dim dc As New DiarioContable
        Dim dt As DataTable = dc.AddNew
        Dim n As Integer = 0
        AdminData.BeginTx()
        For Each dr As DataRow In data.Regularizacion.Rows
            Dim a As Double = Math.Round(CDbl(Nz(dr("SaldosInicialesA"), 0)), 2)
            Dim b As Double = Math.Round(CDbl(Nz(dr("SaldosInicialesB"), 0)), 2)
            If a = 0 Then Continue For
            data.NAsiento = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, data.IDEjercicio, services)
            NuevaLinea8y9(dt, data, fecha, dr("IDCCOrigen") & String.Empty, dr("TituloOrigen"), -a, -b)
            NuevaLinea8y9(dt, data, fecha, dr("IDCCDestino") & String.Empty, dr("TituloOrigen"), a, b)
            n += 1
        Next
        If n > 0 Then dc.Update(dt)
        Return n
    End Function

    Private Shared Sub NuevaLinea8y9(ByVal dt As DataTable, ByVal data As DataAsientoRegularizacion8y9, ByVal fecha As Date, ByVal IDCContable As String, ByVal DescApunte As Object, ByVal ImporteA As Double, ByVal ImporteB As Double)
        Dim dr As DataRow = dt.NewRow
        dr("IDApunte") = AdminData.GetAutoNumeric
        dr("IDEjercicio") = data.IDEjercicio
        dr("NAsiento") = data.NAsiento
        dr("FechaApunte") = fecha
        dr("Mes") = Month(fecha)
        dr("IDTipoApunte") = BusinessEnum.enumDiarioTipoApunte.AsientoDeRegularizacionDeGrupos8y9
        dr("IDCContable") = IDCContable
        dr("DescApunte") = Nz(DescApunte, "Regularización grupos 8 y 9")
        dr("DH") = IIf(ImporteA >= 0, "D", "H")
        dr("ImpApunteA") = ImporteA
        dr("ImpApunteB") = ImporteB
        dr("ImpDebeA") = IIf(ImporteA >= 0, ImporteA, 0) : dr("ImpHaberA") = IIf(ImporteA < 0, -ImporteA, 0)
        dr("ImpDebeB") = IIf(ImporteB >= 0, ImporteB, 0) : dr("ImpHaberB") = IIf(ImporteB < 0, -ImporteB, 0)
        For i As Integer = 1 To 6
            dr("Mayor" & i) = Left(IDCContable, i)
        Next
        dt.Rows.Add(dr)
    End Sub

End Class
