' Computes ledger balances for the accounts listed in a caller's query table and writes them, with
' derived totals and differences, back into that same table. RecuperarSaldo splits the requested
' fiscal years into two groups by the AIva flag and runs one grouped debit/credit sum per group.
' It then adds the matching sums into columns chosen by the origin: stock and effects accounts for
' Ninguno or Contable, and short and long debt for RiesgoDeuda. RecuperarSaldoLeasing sums entry
' amounts per account up to a date and compares them with the pending instalments of each leasing
' type. Option Compare Text makes every string equality below, including the account matches
' inside the LINQ queries, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class DiarioContable
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region " Métodos de inicialización del objeto de negocio "

#End Region 'Métodos de inicialización del objeto de negocio

#Region " Métodos del objeto de negocio "
    ''' <summary>
    ''' <p>Recupera el saldo de una serie de cuentas.</p>
    ''' </summary>
    <Task()> Public Shared Function RecuperarSaldo(ByVal data As DataRecuperarSaldo, ByVal services As ServiceProvider) As DataTable

        ' Both tables stay Nothing when their year group is empty or excluded by Especial, so
        ' every later use checks IsNothing first.
        Dim dtDiario As DataTable
        Dim dtDiarioEspeciales As DataTable
        ' A missing or empty Consulta table makes the method return Nothing without querying
        ' anything.
        Dim bExistsCtaContable As Boolean = (Not IsNothing(data.Consulta)) AndAlso data.Consulta.Rows.Count > 0

        If bExistsCtaContable Then
            Dim Series As String = String.Empty
            Dim filNormales As New Filter(FilterUnionOperator.Or)
            Dim filEspeciales As New Filter(FilterUnionOperator.Or)
            ' The trailing separator is dropped so that Split gives no empty element; "2022;2023;"
            ' becomes "2022;2023" and yields two year filters.
            If Right(data.IDEjercicios, 1) = ";" Then data.IDEjercicios = Left(data.IDEjercicios, Length(data.IDEjercicios) - 1)
            Dim filEjercicioBusqueda As New Filter(FilterUnionOperator.Or)
            Dim tempArrayEjercicios() As String = Split(data.IDEjercicios, ";")
            For Each strEjercicio As String In tempArrayEjercicios
                filEjercicioBusqueda.Add("IDEjercicio", FilterOperator.Equal, strEjercicio, FilterType.String)
            Next

            ' Only years that exist in the fiscal-year table come back, so an unknown ID in
            ' IDEjercicios ends up in neither group.
            Dim dtEjercicios As DataTable = New EjercicioContable().Filter(filEjercicioBusqueda, Nothing, "IDEjercicio, AIva")
            For Each drEjercicio As DataRow In dtEjercicios.Rows
                ' Years whose AIva is False go to the special group, and those with True go to the
                ' normal group.
                If Not drEjercicio.Item("AIva") Then
                    filEspeciales.Add("IDEjercicio", FilterOperator.Equal, drEjercicio.Item("IDEjercicio"), FilterType.String)
                Else
                    filNormales.Add("IDEjercicio", FilterOperator.Equal, drEjercicio.Item("IDEjercicio"), FilterType.String)
                End If
            Next

            ' SaldoA is the summed debit and SaldoB the summed credit, so every balance below is
            ' taken as SaldoA minus SaldoB.
            Dim strCampos As String = "IDCContable AS Cuenta, SUM(ImpDebeA) AS SaldoA, SUM(ImpHaberA) AS SaldoB"
            'Primero cargamos los saldos a partir del diario
            If data.Especial <> enumBoolean.Si Then
                Series = String.Empty
                ' The GROUP BY is appended to the composed where clause and passed as one string.
                ' Without normal years Series stays empty and no query runs.
                If Not IsNothing(filNormales) AndAlso filNormales.Count > 0 Then Series = AdminData.ComposeFilter(filNormales) & " GROUP BY IDCContable"
                If Length(Series) > 0 Then
                    dtDiario = AdminData.Filter(cnEntidad, strCampos, Series, "IDCContable", False, False)
                End If
            End If

            If data.Especial <> enumBoolean.No Then
                Series = String.Empty
                If Not IsNothing(filEspeciales) AndAlso filEspeciales.Count > 0 Then Series = AdminData.ComposeFilter(filEspeciales) & " GROUP BY IDCContable"
                If Length(Series) > 0 Then dtDiarioEspeciales = AdminData.Filter(cnEntidad, strCampos, Series, "IDCContable", False, False)
            End If

            ' Origin values other than these three leave Consulta unchanged, but the table is
            ' still returned.
            Select Case data.Origen
                Case enumOrigenDetalle.Ninguno, enumOrigenDetalle.Contable
                    For Each rowCuenta As DataRow In data.Consulta.Rows

                        If data.Especial <> enumBoolean.Si AndAlso Not IsNothing(dtDiario) AndAlso dtDiario.Rows.Count > 0 Then
                            Dim fantomas As Double
                            ' Sums the balances of up to four linked accounts; Nz turns a null
                            ' account into an empty string that matches nothing. Example: account
                            ' 300 with 500/200 and account 310 with 100/150 give 300 + (-50) =
                            ' 250. Each ledger row is counted once even if two columns name the
                            ' same account.
                            fantomas = (From DR In dtDiario Where CStr(DR("Cuenta")) = Nz(rowCuenta("CCFantomas"), String.Empty) _
                                                      Or CStr(DR("Cuenta")) = Nz(rowCuenta("CCCDCExistencias"), String.Empty) _
                                                      Or CStr(DR("Cuenta")) = Nz(rowCuenta("CCCCCExistencias"), String.Empty) _
                                                      Or CStr(DR("Cuenta")) = Nz(rowCuenta("CCExistenciasTransitoria"), String.Empty) _
                                                   Select CDbl(DR("SaldoA")) - CDbl(DR("SaldoB"))).Sum

                            ' The columns are read as Object and added late-bound, so they must
                            ' already hold numeric values before the first addition.
                            rowCuenta("SaldoContable") += fantomas
                            rowCuenta("TotalContabilidad") += fantomas
                        End If
                        If data.Especial <> enumBoolean.No AndAlso Not IsNothing(dtDiarioEspeciales) AndAlso dtDiarioEspeciales.Rows.Count > 0 Then
                            Dim fantomas As Double
                            fantomas = (From DR In dtDiarioEspeciales Where CStr(DR("Cuenta")) = Nz(rowCuenta("CCFantomas"), String.Empty) _
                                                      Or CStr(DR("Cuenta")) = Nz(rowCuenta("CCCDCExistencias"), String.Empty) _
                                                      Or CStr(DR("Cuenta")) = Nz(rowCuenta("CCCCCExistencias"), String.Empty) _
                                                      Or CStr(DR("Cuenta")) = Nz(rowCuenta("CCExistenciasTransitoria"), String.Empty) _
                                                   Select CDbl(DR("SaldoA")) - CDbl(DR("SaldoB"))).Sum

                            rowCuenta("SaldoContable") += fantomas
                            rowCuenta("TotalContabilidad") += fantomas
                        End If

                        ' The sign flip for Ninguno comes after both year groups have been added,
                        ' so a combined balance of 250 is stored as -250.
                        If data.Origen = enumOrigenDetalle.Ninguno Then rowCuenta("SaldoContable") = -1 * rowCuenta("SaldoContable")

                        If data.Origen = enumOrigenDetalle.Contable Then

                            ' The collection-management effects account is only read for Contable,
                            ' and only when the row names one.
                            If Length(rowCuenta("CCEfectosGestionCobros")) > 0 Then
                                Dim efectosCobro As Double
                                If data.Especial <> enumBoolean.Si AndAlso Not IsNothing(dtDiario) AndAlso dtDiario.Rows.Count > 0 _
                                    Then
                                    efectosCobro = (From DR In dtDiario Where CStr(DR("Cuenta")) = rowCuenta("CCEfectosGestionCobros") _
                                                    Select CDbl(DR("SaldoA")) - CDbl(DR("SaldoB"))).Sum
                                    rowCuenta("SaldoContableGestionCobros") += efectosCobro
                                End If

                                If data.Especial <> enumBoolean.No AndAlso Not IsNothing(dtDiarioEspeciales) AndAlso dtDiarioEspeciales.Rows.Count > 0 _
                                    Then
                                    efectosCobro = (From DR In dtDiarioEspeciales Where CStr(DR("Cuenta")) = rowCuenta("CCEfectosGestionCobros") _
                                                    Select CDbl(DR("SaldoA")) - CDbl(DR("SaldoB"))).Sum
                                    rowCuenta("SaldoContableGestionCobros") += efectosCobro
                                End If
                            End If

                        End If

                        ' The customer effects balance is subtracted, which stores it as credit
                        ' minus debit. Debit 400 and credit 1000 add +600 to SaldoContableEfectos.
                        If Length(rowCuenta("CCEfectosCliente")) > 0 Then

                            If data.Especial <> enumBoolean.Si AndAlso Not IsNothing(dtDiario) AndAlso dtDiario.Rows.Count > 0 _
                                Then
                                Dim efectosCliente As Double
                                efectosCliente = (From DR In dtDiario Where CStr(DR("Cuenta")) = rowCuenta("CCEfectosCliente") _
                                                Select CDbl(DR("SaldoA")) - CDbl(DR("SaldoB"))).Sum
                                rowCuenta("SaldoContableEfectos") -= efectosCliente
                            End If

                            If data.Especial <> enumBoolean.No AndAlso Not IsNothing(dtDiarioEspeciales) AndAlso dtDiarioEspeciales.Rows.Count > 0 _
                                Then
                                Dim efectosCliente As Double
                                efectosCliente = (From DR In dtDiarioEspeciales Where CStr(DR("Cuenta")) = rowCuenta("CCEfectosCliente") _
                                                Select CDbl(DR("SaldoA")) - CDbl(DR("SaldoB"))).Sum
                                rowCuenta("SaldoContableEfectos") -= efectosCliente
                            End If

                        End If

                        ' This replaces the amounts added to TotalContabilidad above with the
                        ' stock balance plus the effects balance.
                        rowCuenta("TotalContabilidad") = rowCuenta("SaldoContable") + rowCuenta("SaldoContableEfectos")

                        Select Case data.Origen
                            Case enumOrigenDetalle.Contable
                                rowCuenta("TotalContabilidad") += rowCuenta("SaldoContableGestionCobros")
                                ' DiferenciaCarteraConta is the portfolio balance minus the
                                ' accounting total; for Contable that total also includes the
                                ' collection-management effects.
                                rowCuenta("DiferenciaCarteraConta") = rowCuenta("SaldoCartera") - rowCuenta("TotalContabilidad")
                            Case enumOrigenDetalle.Ninguno
                                rowCuenta("DiferenciaCarteraConta") = rowCuenta("SaldoCartera") - rowCuenta("TotalContabilidad")
                        End Select

                    Next

                Case enumOrigenDetalle.RiesgoDeuda

                    ' The rows are first copied into a list, and the loop then runs over that
                    ' list.
                    Dim tmpData = (From r In data.Consulta Select r).ToList
                    For Each drDeuda As DataRow In tmpData

                        If data.Especial <> enumBoolean.Si Then
                            If Not IsNothing(dtDiario) AndAlso dtDiario.Rows.Count > 0 Then
                                Dim DeudaC As Double
                                Dim DeudaL As Double
                                ' A ledger account appears at most once per table because of the
                                ' grouping, so each Sum covers a single row or none.
                                DeudaC = (From DR In dtDiario Where (CStr(DR("Cuenta")) = CStr(drDeuda("CCDeudaCorto"))) _
                                          Select CDbl(DR("SaldoA")) - CDbl(DR("SaldoB"))).Sum
                                DeudaL = (From DR In dtDiario Where CStr(DR("Cuenta")) = CStr(drDeuda("CCDeudaLargo")) _
                                        Select CDbl(DR("SaldoA")) - CDbl(DR("SaldoB"))).Sum
                                drDeuda("DeudaCorto") += DeudaC
                                drDeuda("DeudaLargo") += DeudaL
                            End If
                        End If

                        If data.Especial <> enumBoolean.No Then
                            If Not IsNothing(dtDiarioEspeciales) AndAlso dtDiarioEspeciales.Rows.Count > 0 Then
                                Dim DeudaC As Double
                                Dim DeudaL As Double
                                DeudaC = (From DR In dtDiarioEspeciales Where CStr(DR("Cuenta")) = CStr(drDeuda("CCDeudaCorto")) _
                                          Select CDbl(DR("SaldoA")) - CDbl(DR("SaldoB"))).Sum
                                DeudaL = (From DR In dtDiarioEspeciales Where CStr(DR("Cuenta")) = CStr(drDeuda("CCDeudaLargo")) _
                                        Select CDbl(DR("SaldoA")) - CDbl(DR("SaldoB"))).Sum
                                drDeuda("DeudaCorto") += DeudaC
                                drDeuda("DeudaLargo") += DeudaL
                            End If
                        End If

                        ' The accounting total is short-term plus long-term debt after both year
                        ' groups have been added.
                        drDeuda("TotalConta") = CDbl(drDeuda("DeudaCorto")) _
                        + CDbl(drDeuda("DeudaLargo"))
                        ' Diferencia adds SaldoCartera and TotalConta, treating either null as 0.
                        ' Cartera -9500 and conta 9000 give -500.
                        drDeuda("Diferencia") = CDbl(Nz(drDeuda("SaldoCartera"), 0)) _
                        + CDbl(Nz(drDeuda("TotalConta"), 0))

                    Next

            End Select

            ' The returned table is the caller's own Consulta, modified in place.
            Return data.Consulta

        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' For each leasing type row, stores the pending instalments from tbPago as SaldoCartera and
    ''' compares them with the ledger balances of the row's short- and long-term debt accounts.
    ''' </summary>
    <Task()> Public Shared Function RecuperarSaldoLeasing(ByVal data As DataRecuperarSaldoLeasing, ByVal services As ServiceProvider) As DataTable
        Dim DtDiarioLeasing As DataTable
        If data.Consulta.Rows.Count > 0 Then
            ' Builds a quoted IN list, doubling single quotes and skipping empty entries, so
            ' "2022;;2023;" becomes "'2022','2023'".
            Dim ArrayEjercicios() As String = Split(data.IDEjercicios, ";")
            Dim strEjercicios As String = ""
            For i As Integer = 0 To UBound(ArrayEjercicios)
                If Length(strEjercicios) > 0 Then
                    If Length(ArrayEjercicios(i)) > 0 Then strEjercicios &= ",'" & Replace(ArrayEjercicios(i), "'", "''") & "'"
                Else
                    If Length(ArrayEjercicios(i)) > 0 Then strEjercicios = "'" & Replace(ArrayEjercicios(i), "'", "''") & "'"
                End If
            Next
            ' An empty Fecha removes the date bound. Otherwise only entries dated on or before
            ' Fecha are summed, with Fecha inserted as a quoted literal.
            Dim Series As String = "IdEjercicio IN (" & strEjercicios & ")" & IIf(data.Fecha.Length > 0, " AND FechaApunte<='" & Replace(data.Fecha, "'", "''") & "'", "")
            ' Rows are grouped by account, so an account used in several years returns one row
            ' holding the sum of all those years.
            Series &= " GROUP BY IDCContable"
            ' SaldoA here is the sum of the signed entry amount, not a debit total, so no credit
            ' column is subtracted.
            Dim strCampos As String = "IDCContable AS Cuenta, SUM(ImpApunteA) AS SaldoA"

            DtDiarioLeasing = AdminData.Filter(cnEntidad, strCampos, Series, "IDCContable", False, False)

            ' When no ledger entries match, the method returns Nothing even though Consulta has
            ' rows.
            If DtDiarioLeasing.Rows.Count > 0 Then
                ' Select without a filter returns all rows of Consulta as an array.
                Dim drTipoLeasing() As DataRow = data.Consulta.Select
                For Each rowTipoLeasing As DataRow In drTipoLeasing
                    ' Pending instalments are those due on or after Fecha for the payment period
                    ' whose ID equals the row's ID; a null ID becomes an empty string through the
                    ' concatenation.
                    Series = IIf(data.Fecha.Length > 0, "(FechaVencimiento>='" & Replace(data.Fecha, "'", "''") & "') AND ", "") & "(IDPagoPeriodo='" & Replace(rowTipoLeasing("ID") & "", "'", "''") & "')"
                    Dim bo As New Pago
                    Dim DtPagoLeasing As DataTable = AdminData.Filter("tbPago", "SUM(ImpCuota) AS SaldoCartera", Series, Nothing, False, False)
                    ' The aggregate query yields a single row, whose SUM is DBNull when no payment
                    ' matches; that case is stored as 0.
                    If DtPagoLeasing.Rows.Count = 1 Then
                        rowTipoLeasing("SaldoCartera") = IIf(IsDBNull(DtPagoLeasing.Rows(0).Item("SaldoCartera")), 0, DtPagoLeasing.Rows(0).Item("SaldoCartera"))
                        ' The account code is quoted with single quotes doubled, because
                        ' DataTable.Select parses the filter as an expression.
                        Dim drDeudaCorto() As DataRow = DtDiarioLeasing.Select("Cuenta='" & Replace(rowTipoLeasing("CCDeudaCorto") & "", "'", "''") & "'")
                        ' Only the first matching row is used. With the grouping by IDCContable,
                        ' that is the only row for the account.
                        If drDeudaCorto.Length > 0 Then rowTipoLeasing("DeudaCorto") = CDbl(drDeudaCorto(0).Item("SaldoA"))
                        Dim drDeudaLargo() As DataRow = DtDiarioLeasing.Select("Cuenta='" & Replace(rowTipoLeasing("CCDeudaLargo") & "", "'", "''") & "'")
                        ' When no ledger row matches, DeudaCorto or DeudaLargo keeps whatever
                        ' value the row already held.
                        If drDeudaLargo.Length > 0 Then rowTipoLeasing("DeudaLargo") = drDeudaLargo(0).Item("SaldoA")
                        ' Example: DeudaCorto 3000 and DeudaLargo 6500 give TotalConta 9500; with
                        ' SaldoCartera 10000, Diferencia is 500.
                        rowTipoLeasing("TotalConta") = CDbl(rowTipoLeasing("DeudaCorto")) + CDbl(rowTipoLeasing("DeudaLargo"))
                        rowTipoLeasing("Diferencia") = CDbl(rowTipoLeasing("SaldoCartera")) - CDbl(rowTipoLeasing("TotalConta"))
                    End If

                Next

                Return data.Consulta

            End If
        End If

        ' Reached when Consulta has no rows or the ledger query found nothing.
        Return Nothing

    End Function

#End Region 'Métodos del objeto de negocio

#Region " Funciones auxiliares "

#End Region 'Funciones auxiliares

End Class
