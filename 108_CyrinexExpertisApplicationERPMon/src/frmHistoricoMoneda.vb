' A dialog for viewing and editing exchange-rate history rows for a pair of currencies in a Janus
' grid, with an optional date-range filter, saving on accept. On load, FiltarGrid either queries
' rows for the grid's default IDMoneda or, if rows are already loaded, filters them locally by
' date. The date boxes rerun FiltarGrid when they lose focus. Grid events keep Año and Mes in step
' with Fecha, reject new rows missing required values, and warn on deletes. Option Compare Text
' makes the IDMoneda string comparisons case-insensitive.
Option Compare Text
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Public Class frmHistoricoMoneda

    ''' <summary>
    ''' Codes of the two currencies in the pair, read only by the delete warning.
    ''' </summary>
    Public mIDMonedaA As String
    Public mIDMonedaB As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmHistoricoMoneda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        
        EnumData.PopulateValueList("enumcaMesAño", Me.gridHistoricoMoneda.Columns("Mes"))
        FiltarGrid()
        gridHistoricoMoneda.Refetch()
    End Sub

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        Try
            ' DialogResult becomes OK only after this call succeeds; any exception is shown to the
            ' user instead.
            UpdateData(True)
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub gridHistoricoMoneda_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles gridHistoricoMoneda.UpdatingCell
        Dim DFecha As DateTime
        Select Case e.Column.Key
            Case "Fecha"
                ' An empty value leaves Año and Mes untouched; a Fecha in March sets Mes to 3 and
                ' Año to that date's year.
                If Length(e.Value) > 0 Then
                    DFecha = CDate(e.Value)
                    gridHistoricoMoneda.Value("Año") = DFecha.Year
                    gridHistoricoMoneda.Value("Mes") = DFecha.Month
                End If
        End Select

    End Sub

    Private Sub gridHistoricoMoneda_Adding_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridHistoricoMoneda.AddingRecord
        ' Runs only for new rows; the message uses the grid captions so the field names match the
        ' headers.
        If Length(gridHistoricoMoneda.Value("Fecha")) = 0 OrElse Length(gridHistoricoMoneda.Value("CambioA")) = 0 OrElse Length(gridHistoricoMoneda.Value("CambioB")) = 0 Then
            ExpertisApp.GenerateMessage("Fecha, {0} y {1} son datos obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, gridHistoricoMoneda.Columns("CambioA").Caption, gridHistoricoMoneda.Columns("CambioB").Caption)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    Private Sub gridHistoricoMoneda_DeletingRecords(ByVal sender As Object, ByVal e As CancelEventArgs) Handles gridHistoricoMoneda.DeletingRecords
        ' Only a warning: the delete goes ahead, reminding the user that the other currency's rate
        ' may need review.
        If gridHistoricoMoneda.Value("IDMoneda") = Me.mIDMonedaA Then
            ExpertisApp.GenerateMessage("Está borrando un Cambio de la moneda {0}.{1}Revise el valor de {2} de la moneda {3}.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.mIDMonedaA, vbNewLine, gridHistoricoMoneda.Columns("CambioA").Caption, Me.mIDMonedaB)
        ElseIf gridHistoricoMoneda.Value("IDMoneda") = Me.mIDMonedaB Then
            ExpertisApp.GenerateMessage("Está borrando un Cambio de la moneda {0}.{1}Revise el valor de {2} de la moneda {3}.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.mIDMonedaB, vbNewLine, gridHistoricoMoneda.Columns("CambioA").Caption, Me.mIDMonedaA)
        End If
    End Sub

    Private Sub FiltarGrid()
        Dim f As Filter

        ' Rows already in the table are filtered locally through DefaultView; an empty or missing
        ' table triggers a query instead.
        Dim dtLoaded As DataTable = TryCast(gridHistoricoMoneda.DataSource, DataTable)
        If dtLoaded IsNot Nothing AndAlso dtLoaded.Rows.Count > 0 Then
            gridHistoricoMoneda.RequeryManually = False

            ' Clearing first means an emptied date box drops its bound rather than keeping the old
            ' filter.
            CType(gridHistoricoMoneda.DataSource, DataTable).DefaultView.RowFilter = String.Empty

            If Length(Me.cbxFechaDesde.Value) > 0 OrElse Length(Me.cbxFechaHasta.Value) > 0 Then
                f = New Filter
                ' With both dates set the filter keeps rows where Fecha is on or between them;
                ' with one set, only that bound applies.
                If Length(Me.cbxFechaDesde.Value) > 0 Then f.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, Me.cbxFechaDesde.Value))
                If Length(Me.cbxFechaHasta.Value) > 0 Then f.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, Me.cbxFechaHasta.Value))

                CType(gridHistoricoMoneda.DataSource, DataTable).DefaultView.RowFilter = f.Compose(New AdoFilterComposer)
            End If
        Else
            gridHistoricoMoneda.RequeryManually = True
            Dim fil As New Filter
            ' The query is limited to the currency set as the IDMoneda column's default value.
            fil.Add(New StringFilterItem("IDMoneda", Me.gridHistoricoMoneda.Columns("IDMoneda").DefaultValue))
            gridHistoricoMoneda.ReQuery(fil)
        End If
    End Sub

    ''' <summary>
    ''' Leaving either date box reapplies the filter.
    ''' </summary>
    Private Sub cbxFechaDesde_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFechaDesde.LostFocus
        FiltarGrid()
    End Sub

    Private Sub cbxFechaHasta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFechaHasta.LostFocus
        FiltarGrid()
    End Sub
End Class
