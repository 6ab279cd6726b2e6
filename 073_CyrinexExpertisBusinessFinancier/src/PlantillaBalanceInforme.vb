' Business entity for balance template lines stored in tbPlantillaBalanceInforme, keyed by report,
' DH and sequence. Each update uppercases the line expressions, and a business rule rejects a zero
' or already-used sequence. ActualizarSecuencias renumbers lines in steps of ten, and Copy
' replaces one report's lines with another's. ComprobarCuentasEnBalance chains
' GetMayoresPatronInforme and GetCuentasAusentes to list the journal accounts that no bracketed
' pattern in the report covers. Option Compare Text makes string equality in this file
' case-insensitive, including the prefix match in GetCuentasAusentes.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class PlantillaBalanceInforme
    Inherits Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbPlantillaBalanceInforme"
    ''' <summary>
    ''' Step used both as the first renumbered sequence and as the gap between sequences.
    ''' </summary>
    Private Const cnMULTIPLO_SECUENCIA As Integer = 10

    Public Sub New()
        MyBase.New(PlantillaBalanceInforme.cnEntidad)
    End Sub


    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' The uppercase task is registered after the base tasks, so it runs for each row being
        ' updated.
        updateProcess.AddTask(Of DataRow)(AddressOf ExpresionUCase)

    End Sub

    <Task()> Public Shared Sub ExpresionUCase(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Empty expressions are left as they are; others are stored uppercase, so "[43]+a" becomes
        ' "[43]+A".
        If Length(data("Expresion")) > 0 Then
            data("Expresion") = UCase(data("Expresion"))
        End If
    End Sub

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim oBRs As New BusinessRules
        oBRs.Add("Secuencia", AddressOf CambioSecuencia)
        Return oBRs
    End Function
    <Task()> Private Shared Sub CambioSecuencia(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dtAux As DataTable
        data.Current(data.ColumnName) = data.Value ' OJO!! Para que genere error si es negativo.
        ' A zero sequence is rejected before any lookup is made.
        If data.Current("Secuencia") = 0 Then
            ApplicationService.GenerateError("El campo Secuencia no puede tomar valor cero.")
        Else
            ' The duplicate check needs both IDInforme and DH, because it searches by the full key
            ' (IDInforme, DH, Secuencia); any row found with that key raises the error.
            If Length(data.Current("IDInforme")) > 0 AndAlso Length(data.Current("DH")) > 0 Then
                Dim oPlaInf As New PlantillaBalanceInforme
                dtAux = oPlaInf.SelOnPrimaryKey(data.Current("IDInforme"), data.Current("DH"), data.Current("Secuencia"))
                If Not IsNothing(dtAux) AndAlso dtAux.Rows.Count > 0 Then
                    ApplicationService.GenerateError("Ya existe una línea de Balance, con esta secuencia.")
                End If
            End If
        End If
    End Sub

    <Serializable()> _
    Public Class DataActualizarSecuencias
        Public idInforme As String
        Public DH As String
        Public dtSource As DataTable
        Public Sub New(ByVal idInforme As String, ByVal DH As String, ByVal dtSource As DataTable)
            Me.idInforme = idInforme
            Me.DH = DH
            Me.dtSource = dtSource
        End Sub
    End Class
    ''' <summary>
    ''' Sorts a copy of the rows by Secuencia, then copies each row into an empty table with the
    ''' same schema while assigning 10, 20, 30 and so on. The result replaces data.dtSource, so
    ''' callers read the new table back from data. For example, sequences 5, 7 and 40 become 10, 20
    ''' and 30. With no rows, the source keeps its rows and gets only the new table name.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarSecuencias(ByVal data As DataActualizarSecuencias, ByVal services As ServiceProvider)
        ' The table name is set before Clone and Copy so that both derived tables carry the entity
        ' name.
        data.dtSource.TableName = PlantillaBalanceInforme.cnEntidad
        Dim dtDestino As DataTable = data.dtSource.Clone
        Dim dtSource As DataTable = data.dtSource.Copy

        dtSource.DefaultView.Sort = "Secuencia"

        Dim dvSource As DataView = dtSource.DefaultView
        If Not dvSource Is Nothing AndAlso dvSource.Count > 0 Then
            Dim dtActual As DataTable
            Dim multiploSecuencia As Integer

            Dim filtro As New Filter
            filtro.Add(New StringFilterItem("IDInforme", data.idInforme))
            filtro.Add(New StringFilterItem("DH", data.DH))

            dtActual = New PlantillaBalanceInforme().Filter(filtro)

            multiploSecuencia = cnMULTIPLO_SECUENCIA

            For i As Integer = 0 To dvSource.Count - 1
                Dim dr As DataRow = dvSource(i).Row
                Dim NewRow As DataRow = dtDestino.NewRow

                ' All columns are copied first, and then only Secuencia is overwritten.
                NewRow.ItemArray = dr.ItemArray
                NewRow("Secuencia") = multiploSecuencia

                multiploSecuencia = multiploSecuencia + cnMULTIPLO_SECUENCIA

                dtDestino.Rows.Add(NewRow)
            Next i
            data.dtSource = dtDestino.Copy
        End If
    End Sub

    <Serializable()> _
     Public Class DataCopy
        Public idInformeOrigen As String
        Public idInformeDestino As String

        Public Sub New(ByVal idInformeOrigen As String, ByVal idInformeDestino As String)
            Me.idInformeOrigen = idInformeOrigen
            Me.idInformeDestino = idInformeDestino
        End Sub
    End Class
    ''' <summary>
    ''' Returns True when the origin report has no lines, leaving the destination untouched. Any
    ''' exception from filtering, deleting or updating is swallowed and reported as False.
    ''' </summary>
    <Task()> Public Shared Function Copy(ByVal data As DataCopy, ByVal services As ServiceProvider) As Boolean
        Try
            Dim bp As New PlantillaBalanceInforme
            Dim dtOr, dtDe As DataTable, nrDe As DataRow
            Dim filtro As New Filter

            filtro.Add(New StringFilterItem("IDInforme", data.idInformeOrigen))
            dtOr = bp.Filter(filtro)
            If dtOr.Rows.Count > 0 Then

                filtro.Clear()
                filtro.Add(New StringFilterItem("IDInforme", data.idInformeDestino))
                dtDe = bp.Filter(filtro)

                ' Existing destination lines are removed first, because the copies keep their DH
                ' and Secuencia and would otherwise clash with old lines under the same key.
                bp.Delete(dtDe)

                For Each nr In dtOr.Rows
                    nrDe = dtDe.NewRow
                    nrDe.ItemArray = nr.ItemArray
                    nrDe("IDInforme") = data.idInformeDestino
                    dtDe.Rows.Add(nrDe)
                Next
                bp.Update(dtDe)
            End If

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    <Task()> Public Shared Function ComprobarCuentasEnBalance(ByVal data As DataComprobarCuentasEnBalance, ByVal services As ServiceProvider) As String()

        ' An empty IDInforme raises the error instead of running the check.
        If Length(data.IDInforme) > 0 Then
            Dim strMayoresPatronInforme() As String
            strMayoresPatronInforme = ProcessServer.ExecuteTask(Of DataComprobarCuentasEnBalance, String())(AddressOf GetMayoresPatronInforme, data, services)

            Dim d As New DataGetAusentes()
            d.CuentasPatron = strMayoresPatronInforme
            d.Datos = data
            Dim aCuentas As String()
            aCuentas = ProcessServer.ExecuteTask(Of DataGetAusentes, String())(AddressOf GetCuentasAusentes, d, services)

            Return aCuentas
        Else
            ApplicationService.GenerateError("Debe indicar un Ejercicio Contable.")
        End If

    End Function

    ''' <summary>
    ''' Gathers the distinct, non-empty texts found between "[" and "]" in the expressions of lines
    ''' whose Tipo is C or M. For example, "[43]-[400]+[43]" gives {"43", "400"}.
    ''' </summary>
    <Task()> Public Shared Function GetMayoresPatronInforme(ByVal data As DataComprobarCuentasEnBalance, ByVal services As ServiceProvider) As String()
        Dim dtLineasInforme As DataTable

        ' This Or group is nested inside the And filter, so the query reads: IDInforme matches AND
        ' (Tipo is C OR Tipo is M).
        Dim fcMayores As New Filter(FilterUnionOperator.Or)
        fcMayores.Add(New NumberFilterItem("Tipo", enumbpTipoLineaBalance.EheBalanceLineaC))
        fcMayores.Add(New NumberFilterItem("Tipo", enumbpTipoLineaBalance.EheBalanceLineaM))
        Dim aCuentasPatron(-1) As String
        Dim fcLinInforme As New Filter
        fcLinInforme.Add(New StringFilterItem("IDInforme", data.IDInforme))
        fcLinInforme.Add(fcMayores)
        dtLineasInforme = New PlantillaBalanceInforme().Filter(fcLinInforme)
        For Each dr As DataRow In dtLineasInforme.Rows
            If Length(dr("Expresion")) > 0 Then
                Dim strLinExp As String = dr("Expresion")
                Dim intPos1, intPos2 As Integer
                intPos2 = -1
                intPos1 = 0
                Do While True
                    ' Each search starts just after the previous "]". The loop ends as soon as
                    ' either bracket is missing, and an empty "[]" adds nothing.
                    intPos1 = strLinExp.IndexOf("[", intPos2 + 1)
                    intPos2 = strLinExp.IndexOf("]", intPos1 + 1)
                    If (intPos1 < 0) OrElse (intPos2 < 0) Then Exit Do
                    Dim strCCont As String = strLinExp.Substring(intPos1 + 1, intPos2 - intPos1 - 1)
                    If Length(strCCont) > 0 Then
                        If Array.IndexOf(aCuentasPatron, strCCont) < 0 Then
                            ReDim Preserve aCuentasPatron(UBound(aCuentasPatron) + 1)
                            aCuentasPatron(UBound(aCuentasPatron)) = strCCont
                        End If
                    End If
                Loop
            End If
        Next
        Return aCuentasPatron
    End Function

    <Serializable()> _
    Public Class DataGetAusentes
        Public Datos As New DataComprobarCuentasEnBalance
        Public CuentasPatron() As String
    End Class

    ''' <summary>
    ''' Loads the distinct journal accounts for the fiscal year and account range by appending GROUP
    ''' BY to the composed filter. It then deletes every account that starts with any pattern and
    ''' returns the rest, sorted by IDCContable. For example, patterns {"43"} with accounts 430001
    ''' and 570000 return {"570000"}.
    ''' </summary>
    <Task()> Public Shared Function GetCuentasAusentes(ByVal data As DataGetAusentes, ByVal services As ServiceProvider) As String()
        Dim dtCuentas As DataTable
        Dim fDcontable As New Filter

        fDcontable.Add(New StringFilterItem("IDEjercicio", data.Datos.IDEjercicio))
        fDcontable.Add(New StringFilterItem("IDCContable", FilterOperator.GreaterThanOrEqual, data.Datos.IDCContableDesde))
        fDcontable.Add(New StringFilterItem("IDCContable", FilterOperator.LessThanOrEqual, data.Datos.IDCContableHasta))
        dtCuentas = New DataEngine().Filter("tbDiarioContable", "IDCContable", AdminData.ComposeFilter(fDcontable) & " GROUP BY IDCContable")

        ' With no patterns, every account in the range is returned.
        If dtCuentas.Rows.Count > 0 AndAlso data.CuentasPatron.Length > 0 Then
            Dim nLength As Integer
            Dim row As DataRow
            ' Filtramos
            For c As Integer = 0 To data.CuentasPatron.Length - 1
                nLength = Length(data.CuentasPatron(c))
                ' Selecting only Unchanged rows skips rows already deleted by an earlier pattern,
                ' so no row is deleted twice.
                For Each row In dtCuentas.Select(Nothing, "IDCContable", DataViewRowState.Unchanged)
                    If data.CuentasPatron(c) = Left(row("IDCContable"), nLength) Then
                        row.Delete()
                    End If
                Next
            Next
        End If

        ' Pasamos las restantes al array de retorno
        Dim strCont(-1) As String
        ' Deleted rows are no longer Unchanged, so only the accounts that matched no pattern are
        ' collected.
        For Each row As DataRow In dtCuentas.Select(Nothing, "IDCContable", DataViewRowState.Unchanged)
            ReDim Preserve strCont(UBound(strCont) + 1)
            strCont(UBound(strCont)) = row("IDCContable")
        Next

        Return strCont
    End Function

    <Task()> Public Shared Function PrepararBalancePersonalizado(ByVal objBalanceInfoRequest As BalancePersonalizadoInfoRequest, ByVal services As ServiceProvider) As BalancePersonalizadoInfoResult
        ' All of the preparation work is done by ScriptEvaluador; this task only forwards the
        ' request.
        Return New ScriptEvaluador().PrepararBalancePersonalizado(objBalanceInfoRequest)
    End Function

End Class
