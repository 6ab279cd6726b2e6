' Shows one year of monthly figures per operario, with two series (ST and SV columns) for each
' month plus a line total, and sums every column into the numeric boxes below the grid. On load
' the year combo is filled and set to the current year, and the odd months are styled bold. Each
' query is filtered by the operario and year controls, and the totals are recomputed once the
' query returns. Option Compare Text makes string comparisons in this file, such as the blank-year
' check, case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Public Class CICalendarioMes
    Inherits CIMnto

    ''' <summary>
    ''' The DesignMode guard keeps the designer from filling combos or touching grid columns. The
    ''' combo is filled before LoadDiseño assigns the current year to it.
    ''' </summary>
    Private Sub CICalendarioAño_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then

            CommonMembers.RellenarComboAños(Me.cboAnio)
            LoadDiseño()

            ' The action works on the grid's current row, so it depends on IDOperario being among
            ' the grid's columns.
            Me.Grid.Actions.Add("Ver Operario", New ActionProcedure(AddressOf AccionVerOperario), ExpertisApp.GetIcon("businessman.ico", Nothing))
        End If
    End Sub

    ''' <summary>
    ''' Applies the "FSNegrita" style to the January, March, May, July, September and November
    ''' columns and the line total, in both the ST and SV series, so bold and plain months
    ''' alternate. Each column key and the style must exist in the grid, because they are looked up
    ''' by name.
    ''' </summary>
    Private Sub LoadDiseño()
        Me.cboAnio.Value = Date.Today.Year

        Me.Grid.Columns("STEnero").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
        Me.Grid.Columns("STMarzo").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
        Me.Grid.Columns("STMayo").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
        Me.Grid.Columns("STJulio").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
        Me.Grid.Columns("STSeptiembre").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
        Me.Grid.Columns("STNoviembre").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
        Me.Grid.Columns("STTotalLinea").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")

        Me.Grid.Columns("SVEnero").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
        Me.Grid.Columns("SVMarzo").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
        Me.Grid.Columns("SVMayo").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
        Me.Grid.Columns("SVJulio").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
        Me.Grid.Columns("SVSeptiembre").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
        Me.Grid.Columns("SVNoviembre").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
        Me.Grid.Columns("SVTotalLinea").CellStyle = Me.Grid.FormatStyles.Item("FSNegrita")
    End Sub
    
    ''' <summary>
    ''' Opens the RHOPER form filtered to the selected row's operario. Nothing happens when the row
    ''' has no IDOperario (length 0).
    ''' </summary>
    Private Sub AccionVerOperario()
        If Length(Me.Grid.GetValue("IDOperario")) > 0 Then ExpertisApp.OpenForm("RHOPER", New FilterItem("IDOperario", FilterOperator.Equal, Me.Grid.GetValue("IDOperario")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs before every query and adds both filters each time, taking the values straight from the
    ''' operario and year controls.
    ''' </summary>
    Private Sub CICalendarioAño_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IdOperario", FilterOperator.Equal, Me.advOperario.Value)
        e.Filter.Add("Año", FilterOperator.Equal, Me.cboAnio.Value)
    End Sub

    ''' <summary>
    ''' Recomputes the totals after every query so the boxes match the rows just loaded.
    ''' </summary>
    Private Sub CICalendarioAño_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        Me.SumaMeses()
    End Sub

    ''' <summary>
    ''' Sums each grid column over the loaded rows into its box: 12 months times 2 series plus 2
    ''' line totals gives 26 values. For example, two rows with STEnero 3 and 5 give ntbTEnero 8.
    ''' The boxes are refreshed only here.
    ''' </summary>
    Private Sub SumaMeses()
        With Me.Grid
            Me.ntbTEnero.Value = .GetTotal(.Columns("STEnero"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVEnero.Value = .GetTotal(.Columns("SVEnero"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbTFebrero.Value = .GetTotal(.Columns("STFebrero"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVFebrero.Value = .GetTotal(.Columns("SVFebrero"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbTMarzo.Value = .GetTotal(.Columns("STMarzo"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVMarzo.Value = .GetTotal(.Columns("SVMarzo"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbTAbril.Value = .GetTotal(.Columns("STAbril"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVAbril.Value = .GetTotal(.Columns("SVAbril"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbTMayo.Value = .GetTotal(.Columns("STMayo"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVMayo.Value = .GetTotal(.Columns("SVMayo"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbTJunio.Value = .GetTotal(.Columns("STJunio"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVJunio.Value = .GetTotal(.Columns("SVJunio"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbTJulio.Value = .GetTotal(.Columns("STJulio"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVJulio.Value = .GetTotal(.Columns("SVJulio"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbTAgosto.Value = .GetTotal(.Columns("STAgosto"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVAgosto.Value = .GetTotal(.Columns("SVAgosto"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbTSeptiembre.Value = .GetTotal(.Columns("STSeptiembre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVSeptiembre.Value = .GetTotal(.Columns("SVSeptiembre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbTOctubre.Value = .GetTotal(.Columns("STOctubre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVOctubre.Value = .GetTotal(.Columns("SVOctubre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbTNoviembre.Value = .GetTotal(.Columns("STNoviembre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVNoviembre.Value = .GetTotal(.Columns("SVNoviembre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbTDiciembre.Value = .GetTotal(.Columns("STDiciembre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVDiciembre.Value = .GetTotal(.Columns("SVDiciembre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbTTotal.Value = .GetTotal(.Columns("STTotalLinea"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.ntbVTotal.Value = .GetTotal(.Columns("SVTotalLinea"), Janus.Windows.GridEX.AggregateFunction.Sum)
        End With
    End Sub

    ''' <summary>
    ''' Clearing the filter puts the current year back, so the next query still has a year to filter
    ''' on.
    ''' </summary>
    Private Sub CICalendarioAño_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.cboAnio.Value = Date.Today.Year
    End Sub

    ''' <summary>
    ''' Resets bad year input without setting e.Cancel, so focus still leaves the combo after the
    ''' message.
    ''' </summary>
    Private Sub cboAnio_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboAnio.Validating
        If IsNumeric(Me.cboAnio.Value) Then
            ' The bounds are inclusive: 1000 and 10000 are accepted, while 950 or 10001 trigger
            ' the message and a reset to the current year. Or evaluates both comparisons, which is
            ' harmless because the value is numeric here.
            If Me.cboAnio.Value < 1000 Or Me.cboAnio.Value > 10000 Then
                ExpertisApp.GenerateMessage("El Año introducido no es correcto.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                Me.cboAnio.Value = Date.Today.Year
            End If
        Else
            ' Non-numeric text such as "abc" is replaced by the current year, while blank or
            ' whitespace-only text is left as it is.
            If Not Me.cboAnio.Text.Trim = "" Then
                ExpertisApp.GenerateMessage("El Año introducido no es correcto.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                Me.cboAnio.Value = Date.Today.Year
            End If
        End If
    End Sub
End Class
