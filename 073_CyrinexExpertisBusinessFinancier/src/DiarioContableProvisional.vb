' Business entity over tbDiarioContableProvisional. ExtractoCuenta builds an account statement
' with running balances from the vSituacionBancos view. New rows get an IDApunte from
' AdminData.GetAutoNumeric. Field rules format the account, reuse the DiarioContable rule for
' ImpDebeA, and derive IDEjercicio and FechaValor from FechaApunte. Option Strict Off permits the
' late-bound arithmetic on DataRow values.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero.FinancieroGeneral
Public Class DiarioContableProvisional
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Variables miembro"
    Private Const cnEntidad As String = "tbDiarioContableProvisional"
#End Region

#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region

#Region "Funciones compartidas"
    <Task()> Public Shared Function ExtractoCuenta(ByVal data As DataEjercicioPlan, ByVal services As ServiceProvider) As DataTable
        Dim odt As New DataEngine
        ' Queried with NoRowsFilterItem only to get an empty table with the view's schema, into
        ' which the result rows are copied.
        Dim dt As DataTable = odt.Filter("vSituacionBancos", New Cyrinex.Expertis.Engine.NoRowsFilterItem, Nothing, Nothing, False, False)
        Dim f As New Filter
        f.Add("IDEjercicio", FilterOperator.Equal, data.IDEjercicio)
        f.Add("IDCContable", FilterOperator.Equal, data.IDCContable)
        ' Order matters: the running balances accumulate in FechaValor, then FechaApunte, then
        ' IDApunte order.
        Dim rst As DataTable = odt.Filter("vSituacionBancos", f, Nothing, "FechaValor, FechaApunte, IDApunte", False, False)
        Dim Saldo As Double = 0
        Dim SaldoB As Double = 0
        For Each row As DataRow In rst.Rows
            Dim nRow As DataRow = dt.NewRow
            For Each col As DataColumn In rst.Columns
                ' Every column except the two balance columns is copied; those two are recomputed
                ' below.
                If col.ColumnName <> "SaldoA" And col.ColumnName <> "SaldoB" Then
                    nRow(col.ColumnName) = row(col.ColumnName)
                End If
            Next
            ' Running totals: with ImpApunteA of 100 and then -30, SaldoA becomes 100 and then 70.
            ' SaldoB accumulates ImpApunteB the same way.
            nRow("SaldoA") = Saldo + row("ImpApunteA")
            nRow("SaldoB") = SaldoB + row("ImpApunteB")
            Saldo = CDbl(nRow("SaldoA"))
            SaldoB = CDbl(nRow("SaldoB"))
            dt.Rows.Add(nRow)
        Next
        Return dt
    End Function
#End Region

#Region "Validacion y persistencia"
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Runs on both add and update, but only Added rows without an IDApunte get a number.
        ' Existing rows and rows with a preset IDApunte keep theirs.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDApunte")) = 0 Then
            data("IDApunte") = AdminData.GetAutoNumeric
        End If
    End Sub
#End Region

#Region "Business Rules"
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        Dim br As New SynonymousBusinessRules
        ' The synonym lets a change to IDCContable run the CContable formatting rule.
        br.AddSynonymous("IDCContable", "CContable")
        br.Add("CContable", AddressOf FormatoCuentaContable)
        br.Add("ImpDebeA", AddressOf CambioImporteDebe)
        br.Add("FechaApunte", AddressOf CambioFechaApunte)
        Return br
    End Function
    <Task()> Public Shared Sub CambioImporteDebe(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        'Tengo que realizar lo mismo que en el diario
        Dim DC As New DiarioContable
        ' Runs the DiarioContable rule for this column on the same current row and context.
        DC.ApplyBusinessRule(data.ColumnName, data.Value, data.Current, data.Context)
    End Sub
    <Task()> Public Shared Sub CambioFechaApunte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Stores the new value first so that the checks below read it.
        data.Current(data.ColumnName) = data.Value
        If Length(data.Current("FechaApunte")) > 0 Then
            If IsDate(data.Current("FechaApunte")) Then
                ' Only a valid date sets IDEjercicio through EjercicioContable.Predeterminado and
                ' copies the date into FechaValor. An empty or non-date value is stored but leaves
                ' both fields unchanged.
                data.Current("IDEjercicio") = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, CType(data.Current("FechaApunte"), Date), services)
                data.Current("FechaValor") = data.Current("FechaApunte")
            End If
        End If
    End Sub
#End Region

End Class
