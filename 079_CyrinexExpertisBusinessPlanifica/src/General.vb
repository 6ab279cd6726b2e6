' Task functions used by planning: lead-time arithmetic, a mapping of origin codes, structure
' explosion and implosion queries, date bucketing and a registration counter. Each takes one data
' object and the ServiceProvider, which is only used by the counter.
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports System.Data.Linq


Partial Public Class General

    <Task()> _
    Public Shared Function CalcularPlazoFabrica(ByVal data As DataCalcularPlazoFabrica, ByVal services As ServiceProvider) As Double
        ' Example with Factor 1, FactorFabrica 0, Lote 50, Necesidad 200 and PlazoFabrica 5: the
        ' result is 5 / 50 * 200 = 20. With FactorFabrica 0.1 instead, it is 5 + 0.1 * 200 = 25.
        Dim plazoFab As Double = 0

        'Plazo de fábrica: si factor = 0 aplicará el plazo de fábrica
        If data.Factor = 0 Then
            plazoFab = data.PlazoFabrica
        Else
            'Sin factor de Fábrica:
            'Si el lote es mayor que la necesidad o es cero se toma el plazo de fábrica íntegro.
            'En otro caso se prorratea el plazo de fábrica por la proporción necesidad/lote
            If data.FactorFabrica = 0 Then
                ' Testing Lote = 0 here also keeps the division below from ever running with a
                ' zero divisor.
                If data.Lote > data.Necesidad OrElse data.Lote = 0 Then
                    plazoFab = data.PlazoFabrica
                Else
                    plazoFab = (data.PlazoFabrica / data.Lote) * data.Necesidad
                End If
            Else
                plazoFab = data.PlazoFabrica + (data.FactorFabrica * data.Necesidad)
            End If
        End If
        Return plazoFab
    End Function



    <Task()> _
    Public Shared Function TratarOrigen(ByVal IDOrigen As Integer, ByVal services As ServiceProvider) As Integer
        Select Case IDOrigen
            'Histórico definitivo y previsto
            Case 0
                Return 10
            Case 3
                Return 11
                'Pedidos clientes previstos
            Case 5
                Return 12
            Case 6
                Return 13
                'Pedidos clientes CRP's
            Case 8
                Return 14
            Case 9
                Return 15
            Case 16
                Return 16
                'Necesidades de fabricación.
            Case 18
                Return 19
            ' Nothing converted to Integer is 0, so any unlisted origin yields 0.
            Case Else
                Return Nothing
        End Select
    End Function


    <Task()> _
    Public Shared Function ObtenerEstructuraExplosion(ByVal data As DataObtenerEstExp, ByVal services As ServiceProvider) As DataTable
        ' The positional arguments must follow the stored procedure's parameter order: article,
        ' then Fabrica.
        Return AdminData.Execute("sp_PlanifEstructuraExplosion", False, data.IDArticulo, data.Fabrica)
    End Function

    <Task()> _
    Public Shared Function ObtenerListaEstructuraExplosion(ByVal data As DataObtenerEstExp, ByVal services As ServiceProvider) As List(Of DataPlanifEstructuraExplosion)
        Dim dcPro As New MRPProduccionDataContext(AdminData.GetConnectionString)

        Dim ods As ISingleResult(Of DataPlanifEstructuraExplosion) = dcPro.PlanifEstructuraExplosion(data.IDArticulo, data.Fabrica)
        ' When ods is Nothing the function ends without a Return and yields Nothing.
        If Not ods Is Nothing Then
            Return ods.ToList
        End If

    End Function

    <Task()> _
    Public Shared Function UltFechaGrp(ByVal data As DataUltFechaGrp, ByVal services As ServiceProvider) As Date
        ' Fecha is moved to the end of its period: the same day, the following Sunday, the month's
        ' last day, or the next step of a grid.
        Select Case data.Dias
            Case 0, 1
                Return data.Fecha
            Case 7
                ' DayOfWeek counts Sunday as 0, so a Wednesday (3) moves 4 days to Sunday, while a
                ' Sunday moves a full 7 days.
                Return data.Fecha.AddDays(7 - data.Fecha.DayOfWeek)
            Case 30
                ' Taking the first day of the next month and subtracting one day copes with month
                ' lengths. December goes to the first of January of the next year.
                If data.Fecha.Month < 12 Then
                    Return New Date(data.Fecha.Year, data.Fecha.Month + 1, 1).AddDays(-1)
                Else
                    Return New Date(data.Fecha.Year + 1, 1, 1).AddDays(-1)
                End If
            Case Else
                ' The grid starts at yesterday. Dias 0 is caught above, so the divisions below
                ' never see zero.
                Dim fecha As Date = Today.Date.AddDays(-1)
                If data.Fecha > fecha Then
                    Dim dias As TimeSpan
                    Dim intDias As Integer

                    dias = data.Fecha.Subtract(fecha)
                    intDias = dias.Days

                    Dim num As Integer = intDias \ data.Dias
                    ' Rounding up example: Dias 15 and Fecha 20 days after yesterday give num 1
                    ' with remainder 5, so num becomes 2 and the result is yesterday plus 30 days.
                    If (intDias Mod data.Dias) <> 0 Then
                        num += 1
                    End If
                    Return fecha.AddDays(num * data.Dias)
                Else
                    Dim dias As TimeSpan
                    Dim intDias As Integer

                    dias = fecha.Subtract(data.Fecha)
                    intDias = dias.Days

                    ' For past dates integer division rounds toward yesterday: 20 days back with
                    ' Dias 15 returns yesterday minus 15 days.
                    Dim num As Integer = intDias \ data.Dias
                    Return fecha.AddDays(-num * data.Dias)
                End If
        End Select
    End Function

    <Task()> _
    Public Shared Function GetArticuloDetalle(ByVal data As DataGetArticuloDetalle, ByVal services As ServiceProvider) As DataTable
        ' The current session's user ID is passed between the article and Fabrica arguments.
        Return AdminData.Execute("sp_PlanifEstructuraImplosion", False, _
                                            data.IDArticulo, _
                                            AdminData.GetSessionInfo.UserID, _
                                            data.Fabrica)
    End Function

    <Task()> _
    Public Shared Function IncrementarContadorRegistros(ByVal data As Object, ByVal services As ServiceProvider) As Integer
        ' contadorReg is dereferenced immediately, so a DataContadorRegistros must already be
        ' registered in services.
        Dim contadorReg As DataContadorRegistros = services.GetService(Of DataContadorRegistros)
        contadorReg.NumRegistro += 1
        ' A new instance is registered with the incremented value, so the next call reads it back
        ' from services.
        services.RegisterService(New DataContadorRegistros(contadorReg.NumRegistro))

        Return contadorReg.NumRegistro
    End Function

End Class
