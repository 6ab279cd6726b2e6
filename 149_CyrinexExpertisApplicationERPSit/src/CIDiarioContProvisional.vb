' Maintains a grid of provisional accounting entries and filters them by account range and entry
' date range. On load the form reads the default currency pair and their decimal counts once into
' private fields. Those fields then round debit amounts moved by the "+" key and are copied into
' the context of every business call. Grid events default new rows to debit, restrict account
' lookups and validate the account before a row is saved. With Option Compare Text, string
' comparisons here, such as column keys, ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CIDiarioContProvisional
    Inherits CIMnto

    ''' <summary>
    ''' Decimal counts for currency A and B amounts; they stay 0 when no currency row is found, and
    ''' Nz maps a null column to 0.
    ''' </summary>
    Private mintDecimalesA As Integer
    Private mintDecimalesB As Integer
    Private mstrIDMonedaA As String
    Private mstrIDMonedaB As String

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#Region "Valores por defecto moneda"

    ''' <summary>
    ''' Only the first returned row is read; on Nothing or an empty table all four fields keep their
    ''' prior values.
    ''' </summary>
    Private Sub LoadDefaultCurrency()
        Dim mobjDataTable As DataTable
        mobjDataTable = ExpertisApp.ExecuteTask(Of String, DataTable)( _
                 AddressOf Business.General.Moneda.ObtenerMonedas, Nothing)
        If Not IsNothing(mobjDataTable) AndAlso mobjDataTable.Rows.Count > 0 Then
            Me.mstrIDMonedaA = mobjDataTable.Rows(0)("IDMonedaA")
            Me.mstrIDMonedaB = mobjDataTable.Rows(0)("IDMonedaB")
            mintDecimalesA = Nz(mobjDataTable.Rows(0)("NDecimalesImpA"), 0)
            mintDecimalesB = Nz(mobjDataTable.Rows(0)("NDecimalesImpB"), 0)
        End If
    End Sub

#End Region

#Region " Controles Grid1 "

    Private Sub CIDiarioContProvisional_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDefaultCurrency()
    End Sub

    Private Sub Grid_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.GotFocus
        ' Reset on every focus gain, so new rows start as debit ("D").
        Me.Grid.Columns("DH").DefaultValue = "D"
    End Sub

    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDCContable"
                ' Account lookups list only auxiliary accounts of the current row's fiscal year.
                e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, Me.Grid.Value("IDEjercicio")))
                e.Filter.Add(New BooleanFilterItem("Auxiliar", FilterOperator.Equal, True))
        End Select
    End Sub

    Private Sub Grid_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.UpdatingRecord
        Try
            With Me.Grid
                Dim objPlanContable As New AltaPlanContable
                If Length(.Value("IDCContable")) > 0 Then
                    ' A blank account skips validation; otherwise the save is cancelled when the
                    ' account fails validation for that year.
                    e.Cancel = Not objPlanContable.ValidaCuentaContable(.Value("IDCContable"), Me.Grid.Value("IDEjercicio"), "", False, "")
                End If
            End With
        Catch ex As Exception
            ' Any error during validation blocks the save and shows its message.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Grid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Grid.KeyPress
        With Me.Grid
            Select Case .Columns.GetColumnInPosition(.Col).Key
                Case "ImpDebeA"
                    ' Pressing "+" in the debit column turns the entry into a credit: debit 150
                    ' becomes credit 150, debit 0 and DH "H". The key is always swallowed, so "+"
                    ' never reaches the cell.
                    If e.KeyChar = "+"c Then
                        Dim vstr As String
                        Dim vdblValor As Double
                        vstr = Me.Grid.GetValue("ImpDebeA")
                        ' A non-zero length counts as True; an empty cell leaves the value 0, so
                        ' nothing moves.
                        If Len(vstr) Then vdblValor = xRound(vstr, mintDecimalesA)
                        If vdblValor <> 0 Then
                            .SetValue("ImpHaberA", vdblValor)
                            .SetValue("ImpDebeA", 0)
                            .SetValue("DH", "H")
                        End If
                        e.Handled = True
                    End If
            End Select
        End With
    End Sub

    Private Sub CIDiarioContProvisional_BusinessCalling(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles MyBase.BusinessCalling
        ' Passes the currency settings read at load into each business call.
        e.Data.Context("MonedaA") = mstrIDMonedaA
        e.Data.Context("MonedaB") = mstrIDMonedaB
        e.Data.Context("NumDecimalesA") = mintDecimalesA
        e.Data.Context("NumDecimalesB") = mintDecimalesB
    End Sub

    Private Sub CIDiarioContProvisional_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Both bounds are inclusive and taken as the text of the range controls.
        e.Filter.Add("IDCContable", FilterOperator.GreaterThanOrEqual, Me.fwiIDCContableDesde.Text, FilterType.String)
        e.Filter.Add("IDCContable", FilterOperator.LessThanOrEqual, Me.fwiIDCContableHasta.Text, FilterType.String)
        e.Filter.Add("FechaApunte", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Text, FilterType.Date)
        e.Filter.Add("FechaApunte", FilterOperator.LessThanOrEqual, Me.fwiFechaHasta.Text, FilterType.Date)

    End Sub

#End Region
End Class
