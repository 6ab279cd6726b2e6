' Screen for querying leasing payments and comparing their balances, with string comparisons in
' this file case-insensitive. Loading seeds the default fiscal year. Each query builds database
' filters from the form, reads the comparison view, and fills in balances up to a cut-off date
' when one is given or standard accounting balances otherwise. The Diferencia range is then
' applied only to the in-memory view. Clearing the filters restores the default year, so the next
' query can still run.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class CISaldoLeasing
    Inherits CIMnto

#Region "Variables Privadas"
    Private StrEjerActual As String
#End Region

#Region "Rutinas Privadas"
    Private Sub LoadDatos()
        NtbDiferenciaMayor.Text = Nothing
        NtbDiferenciaMenor.Text = Nothing
        NtbDiferenciaMayor.Value = Nothing
        NtbDiferenciaMenor.Value = Nothing

        ' Asks for the default fiscal year for today's date; an empty result leaves the year box
        ' as it was.
        StrEjerActual = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today)
        
        If [Global].Length(StrEjerActual) > 0 Then
            ' Stored with a trailing semicolon, the same form the Validated handler produces for
            ' typed entries.
            AdvEjercicio.Text = StrEjerActual & ";"
            AdvEjercicio.Value = StrEjerActual & ";"
        End If
    End Sub

    ''' <summary>
    ''' The bank, asset and description filters are added to e.Filter, and its inner filter drives
    ''' the database read below.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)

        Dim Mud As DataEngine
        Dim Table As DataTable
        Dim f As Filter
        Dim Temp As String
        Dim DatosSaldo As DiarioContable.DataRecuperarSaldo
        Dim SaldoLeasing As DiarioContable.DataRecuperarSaldoLeasing
        If [Global].Length(AdvEjercicio.Text) > 0 Then
            If Not AdvBancoPropio.Value Is Nothing Then
                e.Filter.Add("IDBancoPropio", FilterOperator.Equal, AdvBancoPropio.Value, FilterType.String)
            End If
            If Not AdvInmovilizado.Value Is Nothing Then
                e.Filter.Add("IDInmovilizado", FilterOperator.Equal, AdvInmovilizado.Value, FilterType.String)
            End If
            If [Global].Length(TxtDescPago.Text) > 0 Then
                ' Wraps the text in wildcards so any description containing it matches, e.g.
                ' "cuota" becomes "%cuota%".
                Temp = "%" & TxtDescPago.Text & "%"
                e.Filter.Add(New LikeFilterItem("DescPago", Temp, True))
            End If
            

            Mud = New DataEngine
            Table = Mud.Filter("vCtlCIComparacionSaldoLeasing", e.Filter.InnerFilter, Nothing, Nothing, False, False)

            If Not Table Is Nothing AndAlso Table.Rows.Count > 0 Then

                ' With no cut-off date, balances come from accounting-origin entries; otherwise
                ' RecuperarSaldoLeasing gets the date and computes balances up to it.
                If [Global].Length(ClbFecha.Value) = 0 Then
                    DatosSaldo = New DiarioContable.DataRecuperarSaldo(Table, AdvEjercicio.Value, enumOrigenDetalle.Contabilidad, enumBoolean.One)
                    Table = ExpertisApp.ExecuteTask(Of DiarioContable.DataRecuperarSaldo, DataTable)(AddressOf DiarioContable.RecuperarSaldo, DatosSaldo)
                Else
                    SaldoLeasing = New DiarioContable.DataRecuperarSaldoLeasing(Table, AdvEjercicio.Value, ClbFecha.Value)
                    Table = ExpertisApp.ExecuteTask(Of DiarioContable.DataRecuperarSaldoLeasing, DataTable)(AddressOf DiarioContable.RecuperarSaldoLeasing, SaldoLeasing)
                End If


            End If

            ' The two bounds combine: with Mayor 100 and Menor 500, only rows with 100 <=
            ' Diferencia <= 500 stay visible. They act on the returned table through RowFilter,
            ' not in the database query.
            f = New Filter
            If [Global].Length(NtbDiferenciaMayor.Value) > 0 Then f.Add("Diferencia", FilterOperator.GreaterThanOrEqual, NtbDiferenciaMayor.Value, FilterType.Numeric)
            If [Global].Length(NtbDiferenciaMenor.Value) > 0 Then f.Add("Diferencia", FilterOperator.LessThanOrEqual, NtbDiferenciaMenor.Value, FilterType.Numeric)
            EntityName = "PagoPeriodico"
            ViewName = "vCtlCIComparacionSaldoLeasing"
            Table.DefaultView.RowFilter = f.Compose(New AdoFilterComposer)
            Grid.DataSource = Table.DefaultView
            Me.BindEditEvents(Table)
        Else
            ' Without a fiscal year, no query is run and the grid keeps its previous contents.
            ExpertisApp.GenerateMessage("Para poder filtrar debe introducir un Ejercicio Contable.", MessageBoxButtons.OK, MessageBoxIcon.Information, "ConsultaInteractiva")
            AdvEjercicio.Focus()
        End If

    End Sub

    Private Sub LimpiarFiltros()
        TxtDescPago.TextBox.Clear()
        AdvInmovilizado.Value = Nothing
        AdvBancoPropio.Value = Nothing
        NtbDiferenciaMayor.Value = Nothing
        NtbDiferenciaMenor.Value = Nothing
        ClbFecha.TextBox.Clear()
        If [Global].Length(StrEjerActual) > 0 Then
            AdvEjercicio.Text = StrEjerActual & ";"
            AdvEjercicio.Value = StrEjerActual & ";"
        End If
    End Sub
#End Region

   
    Private Sub CISaldoLeasing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDatos()
    End Sub

    Private Sub CISaldoLeasing_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Private Sub CISaldoLeasing_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LimpiarFiltros()
    End Sub

    Private Sub AdvEjercicio_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvEjercicio.Validated
        ' InStr returns 0 when there is no semicolon, so "E1" becomes "E1;". Empty text is
        ' skipped, and text that already has a semicolon is left as it is.
        If InStr(AdvEjercicio.Text, ";", CompareMethod.Text) = 0 AndAlso [Global].Length(AdvEjercicio.Text & String.Empty) > 0 Then
            AdvEjercicio.Text &= ";"
        End If
    End Sub
    
End Class
