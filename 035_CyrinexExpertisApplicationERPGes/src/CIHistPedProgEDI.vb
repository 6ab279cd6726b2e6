' Query form for EDI order history: it builds the query filter from the customer, article,
' customer order, order number and EDI date range fields, and cancels the query when the date
' range is reversed. Clearing the filter also empties both date boxes, and clicking a row's
' details cell opens a detail form for that row's EDI order.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIHistPedProgEDI

    Private Sub CIHistPedProgEDI_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        'asserta que se ha informado ambas fechas, que el intervalo de fechas es correcto
        If Not Me.clbFechaEDID.IsNullDate() And Not Me.clbFechaEDIH.IsNullDate() Then
            ' A single bound, or equal dates, passes; a start after the end, such as from the 10th
            ' to the 1st, is rejected.
            If Me.clbFechaEDID.Value > Me.clbFechaEDIH.Value Then
                ExpertisApp.GenerateMessage("El intervalo de fechas no es el correcto.", MessageBoxButtons.OK, MessageBoxIcon.Error, ExpertisApp.Title())
                e.Cancel = True
                Exit Sub
            End If
        End If


        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.advIDCliente.Value, FilterType.String)

        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advIDArticulo.Value, FilterType.String)

        e.Filter.Add("PedidoCliente", FilterOperator.Equal, Me.txtPedidoCliente.Text, FilterType.String)

        e.Filter.Add("IDPedido", FilterOperator.Equal, Me.txtIDPedido.Text, FilterType.Number)

        ' Both bounds apply to the same column and together form an inclusive range.
        e.Filter.Add("FechaEDI", FilterOperator.MoreOrEqual, Me.clbFechaEDID.Text, FilterType.Date)

        e.Filter.Add("FechaEDI", FilterOperator.LessOrEqual, Me.clbFechaEDIH.Text, FilterType.Date)

    End Sub

    Private Sub CIHistPedProgEDI_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        Me.clbFechaEDID.TextBox.Text = String.Empty
        Me.clbFechaEDIH.TextBox.Text = String.Empty
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        ' Only clicks on a data cell of a loaded grid are handled.
        If Me.RecordsState = UI.RecordsState.Filled Then
            If Me.Grid.HitTest = Janus.Windows.GridEX.GridArea.Cell Then
                Dim item As Janus.Windows.GridEX.GridEXColumn = Me.Grid.ColumnFromPoint

                If Not IsNothing(item) Then
                    ' Option Compare Text makes this key match case-insensitively.
                    Select Case item.Key
                        Case "BtnDetalles"
                            ' The detail form is filtered by the current row's IDPedidoEDI.
                            ExpertisApp.OpenForm("CIDETHPEDI", New StringFilterItem("IDPedidoEDI", Me.Grid.Value("IDPedidoEDI")), Nothing, Nothing)
                    End Select
                End If
            End If
        End If
    End Sub

End Class
